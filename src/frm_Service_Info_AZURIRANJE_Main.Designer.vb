<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Info_AZURIRANJE_Main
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
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_stat_program = New System.Windows.Forms.Label()
        Me.lbl_verzija_program = New System.Windows.Forms.Label()
        Me.lbl_stat_dostupna = New System.Windows.Forms.Label()
        Me.lbl_verzija_dostupna = New System.Windows.Forms.Label()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.txt_verzija_dostupna = New System.Windows.Forms.RichTextBox()
        Me.lbl_stat_starije = New System.Windows.Forms.Label()
        Me.txt_verzije_starije = New System.Windows.Forms.RichTextBox()
        Me.UltraButton_Download = New Infragistics.Win.Misc.UltraButton()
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
        Me.lbl_main.Size = New System.Drawing.Size(696, 50)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "AŽURIRANJE PROGRAMA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat_program
        '
        Me.lbl_stat_program.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_program.ForeColor = System.Drawing.Color.Gray
        Me.lbl_stat_program.Location = New System.Drawing.Point(10, 60)
        Me.lbl_stat_program.Name = "lbl_stat_program"
        Me.lbl_stat_program.Size = New System.Drawing.Size(250, 28)
        Me.lbl_stat_program.TabIndex = 1
        Me.lbl_stat_program.Text = "Verzija programa:"
        Me.lbl_stat_program.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_verzija_program
        '
        Me.lbl_verzija_program.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_verzija_program.ForeColor = System.Drawing.Color.White
        Me.lbl_verzija_program.Location = New System.Drawing.Point(270, 60)
        Me.lbl_verzija_program.Name = "lbl_verzija_program"
        Me.lbl_verzija_program.Size = New System.Drawing.Size(420, 28)
        Me.lbl_verzija_program.TabIndex = 2
        Me.lbl_verzija_program.Text = ""
        Me.lbl_verzija_program.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_dostupna
        '
        Me.lbl_stat_dostupna.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_dostupna.ForeColor = System.Drawing.Color.Gray
        Me.lbl_stat_dostupna.Location = New System.Drawing.Point(10, 92)
        Me.lbl_stat_dostupna.Name = "lbl_stat_dostupna"
        Me.lbl_stat_dostupna.Size = New System.Drawing.Size(250, 28)
        Me.lbl_stat_dostupna.TabIndex = 3
        Me.lbl_stat_dostupna.Text = "Dostupna verzija:"
        Me.lbl_stat_dostupna.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_verzija_dostupna
        '
        Me.lbl_verzija_dostupna.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_verzija_dostupna.ForeColor = System.Drawing.Color.White
        Me.lbl_verzija_dostupna.Location = New System.Drawing.Point(270, 92)
        Me.lbl_verzija_dostupna.Name = "lbl_verzija_dostupna"
        Me.lbl_verzija_dostupna.Size = New System.Drawing.Size(420, 28)
        Me.lbl_verzija_dostupna.TabIndex = 4
        Me.lbl_verzija_dostupna.Text = ""
        Me.lbl_verzija_dostupna.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_status
        '
        Me.lbl_status.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status.ForeColor = System.Drawing.Color.LimeGreen
        Me.lbl_status.Location = New System.Drawing.Point(10, 124)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(680, 28)
        Me.lbl_status.TabIndex = 5
        Me.lbl_status.Text = ""
        Me.lbl_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_verzija_dostupna
        '
        Me.txt_verzija_dostupna.BackColor = System.Drawing.Color.Black
        Me.txt_verzija_dostupna.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_verzija_dostupna.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_verzija_dostupna.ForeColor = System.Drawing.Color.White
        Me.txt_verzija_dostupna.Location = New System.Drawing.Point(10, 158)
        Me.txt_verzija_dostupna.Name = "txt_verzija_dostupna"
        Me.txt_verzija_dostupna.ReadOnly = True
        Me.txt_verzija_dostupna.Size = New System.Drawing.Size(680, 150)
        Me.txt_verzija_dostupna.TabIndex = 6
        Me.txt_verzija_dostupna.TabStop = False
        Me.txt_verzija_dostupna.Text = ""
        '
        'lbl_stat_starije
        '
        Me.lbl_stat_starije.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_starije.ForeColor = System.Drawing.Color.Gray
        Me.lbl_stat_starije.Location = New System.Drawing.Point(10, 314)
        Me.lbl_stat_starije.Name = "lbl_stat_starije"
        Me.lbl_stat_starije.Size = New System.Drawing.Size(680, 26)
        Me.lbl_stat_starije.TabIndex = 7
        Me.lbl_stat_starije.Text = "Starije verzije:"
        Me.lbl_stat_starije.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_verzije_starije
        '
        Me.txt_verzije_starije.BackColor = System.Drawing.Color.Black
        Me.txt_verzije_starije.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_verzije_starije.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_verzije_starije.ForeColor = System.Drawing.Color.White
        Me.txt_verzije_starije.Location = New System.Drawing.Point(10, 342)
        Me.txt_verzije_starije.Name = "txt_verzije_starije"
        Me.txt_verzije_starije.ReadOnly = True
        Me.txt_verzije_starije.Size = New System.Drawing.Size(680, 106)
        Me.txt_verzije_starije.TabIndex = 8
        Me.txt_verzije_starije.TabStop = False
        Me.txt_verzije_starije.Text = ""
        '
        'UltraButton_Download
        '
        Me.UltraButton_Download.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraButton_Download.Appearance = Appearance1
        Me.UltraButton_Download.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Download.Location = New System.Drawing.Point(10, 456)
        Me.UltraButton_Download.Name = "UltraButton_Download"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Download.PressedAppearance = Appearance2
        Me.UltraButton_Download.Size = New System.Drawing.Size(335, 64)
        Me.UltraButton_Download.TabIndex = 9
        Me.UltraButton_Download.Text = "F5 - PREUZMI NOVU VERZIJU"
        Me.UltraButton_Download.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(355, 456)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(335, 64)
        Me.UltraButton_Cancel.TabIndex = 10
        Me.UltraButton_Cancel.Text = "ESC - IZLAZ"
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options
        '
        Me.lab_F_options.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_F_options.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options.Location = New System.Drawing.Point(0, 528)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(700, 26)
        Me.lab_F_options.TabIndex = 11
        Me.lab_F_options.Text = "F5 - Preuzmi novu verziju    ESC - Izlaz"
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Service_Info_AZURIRANJE_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(700, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.lab_F_options)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_Download)
        Me.Controls.Add(Me.txt_verzije_starije)
        Me.Controls.Add(Me.lbl_stat_starije)
        Me.Controls.Add(Me.txt_verzija_dostupna)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.lbl_verzija_dostupna)
        Me.Controls.Add(Me.lbl_stat_dostupna)
        Me.Controls.Add(Me.lbl_verzija_program)
        Me.Controls.Add(Me.lbl_stat_program)
        Me.Controls.Add(Me.lbl_main)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Info_AZURIRANJE_Main"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Info_AZURIRANJE_Main"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_program As System.Windows.Forms.Label
    Friend WithEvents lbl_verzija_program As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_dostupna As System.Windows.Forms.Label
    Friend WithEvents lbl_verzija_dostupna As System.Windows.Forms.Label
    Friend WithEvents lbl_status As System.Windows.Forms.Label
    Friend WithEvents txt_verzija_dostupna As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_stat_starije As System.Windows.Forms.Label
    Friend WithEvents txt_verzije_starije As System.Windows.Forms.RichTextBox
    Friend WithEvents UltraButton_Download As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
End Class
