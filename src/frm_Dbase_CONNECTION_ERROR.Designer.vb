<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Dbase_CONNECTION_ERROR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_host_stat = New System.Windows.Forms.Label()
        Me.lbl_host = New System.Windows.Forms.Label()
        Me.UltraButton_Host = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_user_stat = New System.Windows.Forms.Label()
        Me.lbl_user = New System.Windows.Forms.Label()
        Me.UltraButton_User = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_password_stat = New System.Windows.Forms.Label()
        Me.lbl_password = New System.Windows.Forms.Label()
        Me.UltraButton_Password = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_error = New System.Windows.Forms.Label()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(2, 2)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(636, 60)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "NEMA VEZE SA SERVEROM BAZE PODATAKA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.White
        Me.lbl_description.Location = New System.Drawing.Point(10, 65)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(620, 60)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = "Provjerite je li SQL server pokrenut i jesu li postavke veze ispravne, zatim testirajte vezu."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_host_stat
        '
        Me.lbl_host_stat.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_host_stat.ForeColor = System.Drawing.Color.Silver
        Me.lbl_host_stat.Location = New System.Drawing.Point(10, 135)
        Me.lbl_host_stat.Name = "lbl_host_stat"
        Me.lbl_host_stat.Size = New System.Drawing.Size(150, 30)
        Me.lbl_host_stat.TabIndex = 2
        Me.lbl_host_stat.Text = "Server:"
        Me.lbl_host_stat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_host
        '
        Me.lbl_host.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_host.ForeColor = System.Drawing.Color.White
        Me.lbl_host.Location = New System.Drawing.Point(165, 135)
        Me.lbl_host.Name = "lbl_host"
        Me.lbl_host.Size = New System.Drawing.Size(300, 30)
        Me.lbl_host.TabIndex = 3
        Me.lbl_host.Text = "x SERVER\INSTANCA"
        Me.lbl_host.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Host
        '
        Me.UltraButton_Host.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraButton_Host.Appearance = Appearance1
        Me.UltraButton_Host.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Host.Location = New System.Drawing.Point(475, 130)
        Me.UltraButton_Host.Name = "UltraButton_Host"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Host.PressedAppearance = Appearance2
        Me.UltraButton_Host.Size = New System.Drawing.Size(155, 40)
        Me.UltraButton_Host.TabIndex = 4
        Me.UltraButton_Host.Text = "F1 - Server"
        Me.UltraButton_Host.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_user_stat
        '
        Me.lbl_user_stat.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_user_stat.ForeColor = System.Drawing.Color.Silver
        Me.lbl_user_stat.Location = New System.Drawing.Point(10, 185)
        Me.lbl_user_stat.Name = "lbl_user_stat"
        Me.lbl_user_stat.Size = New System.Drawing.Size(150, 30)
        Me.lbl_user_stat.TabIndex = 5
        Me.lbl_user_stat.Text = "Korisnik:"
        Me.lbl_user_stat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_user
        '
        Me.lbl_user.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_user.ForeColor = System.Drawing.Color.White
        Me.lbl_user.Location = New System.Drawing.Point(165, 185)
        Me.lbl_user.Name = "lbl_user"
        Me.lbl_user.Size = New System.Drawing.Size(300, 30)
        Me.lbl_user.TabIndex = 6
        Me.lbl_user.Text = "x korisnik"
        Me.lbl_user.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_User
        '
        Me.UltraButton_User.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Me.UltraButton_User.Appearance = Appearance3
        Me.UltraButton_User.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_User.Location = New System.Drawing.Point(475, 180)
        Me.UltraButton_User.Name = "UltraButton_User"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_User.PressedAppearance = Appearance4
        Me.UltraButton_User.Size = New System.Drawing.Size(155, 40)
        Me.UltraButton_User.TabIndex = 7
        Me.UltraButton_User.Text = "F2 - Korisnik"
        Me.UltraButton_User.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_password_stat
        '
        Me.lbl_password_stat.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_password_stat.ForeColor = System.Drawing.Color.Silver
        Me.lbl_password_stat.Location = New System.Drawing.Point(10, 235)
        Me.lbl_password_stat.Name = "lbl_password_stat"
        Me.lbl_password_stat.Size = New System.Drawing.Size(150, 30)
        Me.lbl_password_stat.TabIndex = 8
        Me.lbl_password_stat.Text = "Lozinka:"
        Me.lbl_password_stat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_password
        '
        Me.lbl_password.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_password.ForeColor = System.Drawing.Color.White
        Me.lbl_password.Location = New System.Drawing.Point(165, 235)
        Me.lbl_password.Name = "lbl_password"
        Me.lbl_password.Size = New System.Drawing.Size(300, 30)
        Me.lbl_password.TabIndex = 9
        Me.lbl_password.Text = "x *****"
        Me.lbl_password.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Password
        '
        Me.UltraButton_Password.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Me.UltraButton_Password.Appearance = Appearance5
        Me.UltraButton_Password.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Password.Location = New System.Drawing.Point(475, 230)
        Me.UltraButton_Password.Name = "UltraButton_Password"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Password.PressedAppearance = Appearance6
        Me.UltraButton_Password.Size = New System.Drawing.Size(155, 40)
        Me.UltraButton_Password.TabIndex = 10
        Me.UltraButton_Password.Text = "F3 - Lozinka"
        Me.UltraButton_Password.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_error
        '
        Me.lbl_error.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.Red
        Me.lbl_error.Location = New System.Drawing.Point(10, 285)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.Size = New System.Drawing.Size(620, 70)
        Me.lbl_error.TabIndex = 11
        Me.lbl_error.Text = ""
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Me.UltraButton_OK.Appearance = Appearance7
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.Location = New System.Drawing.Point(10, 365)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance8
        Me.UltraButton_OK.Size = New System.Drawing.Size(305, 60)
        Me.UltraButton_OK.TabIndex = 12
        Me.UltraButton_OK.Text = "F5 - TESTIRAJ I SPREMI"
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Me.UltraButton_Cancel.Appearance = Appearance9
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(325, 365)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance10
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(305, 60)
        Me.UltraButton_Cancel.TabIndex = 13
        Me.UltraButton_Cancel.Text = "ESC - IZLAZ"
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options
        '
        Me.lab_F_options.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 435)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(640, 26)
        Me.lab_F_options.TabIndex = 14
        Me.lab_F_options.Text = "F1 - Server    F2 - Korisnik    F3 - Lozinka    F5 - Testiraj i spremi    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Dbase_CONNECTION_ERROR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(640, 470)
        Me.ControlBox = False
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.UltraButton_Password)
        Me.Controls.Add(Me.lbl_password)
        Me.Controls.Add(Me.lbl_password_stat)
        Me.Controls.Add(Me.UltraButton_User)
        Me.Controls.Add(Me.lbl_user)
        Me.Controls.Add(Me.lbl_user_stat)
        Me.Controls.Add(Me.UltraButton_Host)
        Me.Controls.Add(Me.lbl_host)
        Me.Controls.Add(Me.lbl_host_stat)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_main)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Dbase_CONNECTION_ERROR"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Dbase_CONNECTION_ERROR"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_host_stat As System.Windows.Forms.Label
    Friend WithEvents lbl_host As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Host As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_user_stat As System.Windows.Forms.Label
    Friend WithEvents lbl_user As System.Windows.Forms.Label
    Friend WithEvents UltraButton_User As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_password_stat As System.Windows.Forms.Label
    Friend WithEvents lbl_password As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Password As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_error As System.Windows.Forms.Label
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
End Class
