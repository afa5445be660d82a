''' <summary>
''' Checks typed credentials against the Usuario and Contrasena app settings, showing Bienvenido on
''' a match; cancel ends the application after confirmation.
''' </summary>
Public Class Form1

    Private Sub cmd_ing_Click(sender As System.Object, e As System.EventArgs) Handles cmd_ing.Click
        If txt_usu.Text = ConfigurationManager.AppSettings("Usuario") And txt_con.Text = ConfigurationManager.AppSettings("Contrasena") Then
            Bienvenido.Show()
        Else
            MsgBox("Usuario o contraseña incorrecto, reintente")
            ' A failed attempt clears both boxes for a fresh try.
            txt_usu.Text = ""
            txt_con.Text = ""
        End If
    End Sub

    Private Sub cmd_can_Click(sender As System.Object, e As System.EventArgs) Handles cmd_can.Click
        ' Only a Yes answer ends the process; No leaves the form open.
        If MsgBox("¿Desea terminar la aplicación?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "¿Salir?") = MsgBoxResult.Yes Then
            End
        End If
    End Sub

End Class
