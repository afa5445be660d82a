' Drives Form1 as a user would: fills its fields by name, clicks its buttons and answers
' its message boxes from a timer. Salir answered Yes runs End, which would end the test host.
Public Class Form1Tests

    ' Clicks the button named clicked on login; the message box that this opens is answered
    ' with its button of the text button. Gives the message box's caption, or Nothing if none opened.
    Private Shared Function Answer(login As Form1, clicked As String, button As String) As String
        Dim caption As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) Not TypeOf f Is Form1 AndAlso Not TypeOf f Is Bienvenido)
                If dialog Is Nothing Then Return
                timer.Stop()
                caption = dialog.Text
                CType(dialog.Controls.Cast(Of Control)().First(Function(c) c.Text = button), Button).PerformClick()
            End Sub
        timer.Start()
        CType(login.Controls(clicked), Button).PerformClick()
        timer.Dispose()
        Return caption
    End Function

    <Fact>
    Public Sub StartOpensTheLoginWindow()
        Dim seen As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                timer.Stop()
                Dim login = Application.OpenForms(0)
                seen = String.Join("|", login.GetType().Name, login.Text, login.Controls("txt_usu").Name, login.Controls("txt_con").Name,
                                   login.Controls("cmd_ing").Text, login.Controls("cmd_can").Text)
                login.Close()
            End Sub
        timer.Start()
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        timer.Dispose()
        Assert.Equal("Form1|Favor Registrese|txt_usu|txt_con|Ingresar|Salir", seen)
    End Sub

    <Fact>
    Public Sub RightUserAndPasswordOpenBienvenidoBesideTheLogin()
        Using login As New Form1
            login.Show()
            login.Controls("txt_usu").Text = "administrador"
            login.Controls("txt_con").Text = "selmeria"
            CType(login.Controls("cmd_ing"), Button).PerformClick()
            Dim welcome = Application.OpenForms.OfType(Of Bienvenido)().Single()
            Assert.True(welcome.Visible)
            Assert.Equal("Bienvenido", welcome.Text)
            Assert.True(login.Visible)
            welcome.Close()
        End Using
    End Sub

    ' The account is the one in the program's config file: a copy with another password is given
    ' to a new application domain, as a changed config file is read when the program starts.
    <Fact>
    Public Sub TheAccountIsTheOneInTheConfigFile()
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, IO.File.ReadAllText(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile).Replace("selmeria", "otra"))
        Dim domain = AppDomain.CreateDomain("otra", Nothing, New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = file})
        Try
            domain.DoCallBack(AddressOf LogInWithOtra)
            Assert.Null(domain.GetData("refused"))
            Assert.Equal(1, domain.GetData("welcome"))
        Finally
            AppDomain.Unload(domain)
            IO.File.Delete(file)
        End Try
    End Sub

    Private Shared Sub LogInWithOtra()
        Using login As New Form1
            login.Show()
            login.Controls("txt_usu").Text = "administrador"
            login.Controls("txt_con").Text = "otra"
            AppDomain.CurrentDomain.SetData("refused", Answer(login, "cmd_ing", "OK"))
            AppDomain.CurrentDomain.SetData("welcome", Application.OpenForms.OfType(Of Bienvenido)().Count())
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefusedAndEmptiesBothFields()
        Using login As New Form1
            login.Show()
            login.Controls("txt_usu").Text = "administrador"
            login.Controls("txt_con").Text = "otra"
            Assert.NotNull(Answer(login, "cmd_ing", "OK"))
            Assert.Equal("", login.Controls("txt_usu").Text)
            Assert.Equal("", login.Controls("txt_con").Text)
            Assert.Empty(Application.OpenForms.OfType(Of Bienvenido)())
        End Using
    End Sub

    <Fact>
    Public Sub SalirAnsweredNoKeepsTheWindowOpen()
        Using login As New Form1
            login.Show()
            Assert.Equal("¿Salir?", Answer(login, "cmd_can", "No"))
            Assert.True(login.Visible)
            Assert.False(login.IsDisposed)
        End Using
    End Sub

End Class
