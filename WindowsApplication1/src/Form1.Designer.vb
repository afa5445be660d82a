<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_usu = New System.Windows.Forms.TextBox()
        Me.txt_con = New System.Windows.Forms.TextBox()
        Me.cmd_ing = New System.Windows.Forms.Button()
        Me.cmd_can = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(44, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuario"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Contraseña"
        '
        'txt_usu
        '
        Me.txt_usu.Location = New System.Drawing.Point(203, 85)
        Me.txt_usu.Name = "txt_usu"
        Me.txt_usu.Size = New System.Drawing.Size(130, 20)
        Me.txt_usu.TabIndex = 2
        '
        'txt_con
        '
        Me.txt_con.AllowDrop = True
        Me.txt_con.Location = New System.Drawing.Point(203, 126)
        Me.txt_con.Name = "txt_con"
        Me.txt_con.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_con.Size = New System.Drawing.Size(130, 20)
        Me.txt_con.TabIndex = 3
        '
        'cmd_ing
        '
        Me.cmd_ing.Location = New System.Drawing.Point(50, 200)
        Me.cmd_ing.Name = "cmd_ing"
        Me.cmd_ing.Size = New System.Drawing.Size(116, 35)
        Me.cmd_ing.TabIndex = 4
        Me.cmd_ing.Text = "Ingresar"
        Me.cmd_ing.UseVisualStyleBackColor = True
        '
        'cmd_can
        '
        Me.cmd_can.Location = New System.Drawing.Point(203, 200)
        Me.cmd_can.Name = "cmd_can"
        Me.cmd_can.Size = New System.Drawing.Size(116, 35)
        Me.cmd_can.TabIndex = 5
        Me.cmd_can.Text = "Salir"
        Me.cmd_can.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(101, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 24)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Sushi Selmeria"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 291)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmd_can)
        Me.Controls.Add(Me.cmd_ing)
        Me.Controls.Add(Me.txt_con)
        Me.Controls.Add(Me.txt_usu)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Favor Registrese"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_usu As System.Windows.Forms.TextBox
    Friend WithEvents txt_con As System.Windows.Forms.TextBox
    Friend WithEvents cmd_ing As System.Windows.Forms.Button
    Friend WithEvents cmd_can As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
