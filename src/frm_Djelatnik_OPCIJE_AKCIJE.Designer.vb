<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE_AKCIJE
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE_AKCIJE))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_POPUST_NA_RACUN = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_NAPOMENA_ZA_RACUN = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_EXIT = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_Option_POPUST_NA_RACUN
        '
        Me.btn_Option_POPUST_NA_RACUN.AcceptsFocus = False
        Me.btn_Option_POPUST_NA_RACUN.AccessibleDescription = ""
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.btn_Option_POPUST_NA_RACUN.Appearance = Appearance1
        Me.btn_Option_POPUST_NA_RACUN.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_POPUST_NA_RACUN.Location = New System.Drawing.Point(10, 90)
        Me.btn_Option_POPUST_NA_RACUN.Name = "btn_Option_POPUST_NA_RACUN"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_POPUST_NA_RACUN.PressedAppearance = Appearance2
        Me.btn_Option_POPUST_NA_RACUN.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_POPUST_NA_RACUN.TabIndex = 1
        Me.btn_Option_POPUST_NA_RACUN.Text = "X Popust na racun"
        Me.btn_Option_POPUST_NA_RACUN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_NAPOMENA_ZA_RACUN
        '
        Me.btn_Option_NAPOMENA_ZA_RACUN.AcceptsFocus = False
        Me.btn_Option_NAPOMENA_ZA_RACUN.AccessibleDescription = ""
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.Image = CType(resources.GetObject("Appearance107.Image"), Object)
        Me.btn_Option_NAPOMENA_ZA_RACUN.Appearance = Appearance3
        Me.btn_Option_NAPOMENA_ZA_RACUN.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_NAPOMENA_ZA_RACUN.Location = New System.Drawing.Point(10, 10)
        Me.btn_Option_NAPOMENA_ZA_RACUN.Name = "btn_Option_NAPOMENA_ZA_RACUN"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_NAPOMENA_ZA_RACUN.PressedAppearance = Appearance4
        Me.btn_Option_NAPOMENA_ZA_RACUN.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_NAPOMENA_ZA_RACUN.TabIndex = 0
        Me.btn_Option_NAPOMENA_ZA_RACUN.Text = "X Napomena za račun"
        Me.btn_Option_NAPOMENA_ZA_RACUN.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_UCITAVANJE_POPUSTIH_CIJENA
        '
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.AcceptsFocus = False
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.AccessibleDescription = ""
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.Appearance = Appearance5
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.Location = New System.Drawing.Point(10, 170)
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.Name = "btn_Option_UCITAVANJE_POPUSTIH_CIJENA"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.PressedAppearance = Appearance6
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.TabIndex = 2
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.Text = "X Učitavanje popustnih cijena"
        Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_EXIT
        '
        Me.btn_Option_EXIT.AcceptsFocus = False
        Appearance7.BackColor = System.Drawing.Color.SteelBlue
        Appearance7.BackColor2 = System.Drawing.Color.Black
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Option_EXIT.Appearance = Appearance7
        Me.btn_Option_EXIT.BackColorInternal = System.Drawing.Color.Gray
        Me.btn_Option_EXIT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_EXIT.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_EXIT.Location = New System.Drawing.Point(10, 330)
        Me.btn_Option_EXIT.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Option_EXIT.Name = "btn_Option_EXIT"
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Option_EXIT.PressedAppearance = Appearance8
        Me.btn_Option_EXIT.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_EXIT.TabIndex = 4
        Me.btn_Option_EXIT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_UCITAVANJE_OTVORENOG_RACUNA
        '
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.AcceptsFocus = False
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.AccessibleDescription = ""
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.Appearance = Appearance9
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.Location = New System.Drawing.Point(10, 250)
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.Name = "btn_Option_UCITAVANJE_OTVORENOG_RACUNA"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.PressedAppearance = Appearance10
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.Size = New System.Drawing.Size(356, 74)
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.TabIndex = 3
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.Text = "X Ucitavanje otvorenog racuna"
        Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OPCIJE_AKCIJE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(375, 414)
        Me.Controls.Add(Me.btn_Option_UCITAVANJE_OTVORENOG_RACUNA)
        Me.Controls.Add(Me.btn_Option_POPUST_NA_RACUN)
        Me.Controls.Add(Me.btn_Option_NAPOMENA_ZA_RACUN)
        Me.Controls.Add(Me.btn_Option_UCITAVANJE_POPUSTIH_CIJENA)
        Me.Controls.Add(Me.btn_Option_EXIT)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE_AKCIJE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_OPCIJE_AKCIJE"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_POPUST_NA_RACUN As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_NAPOMENA_ZA_RACUN As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_UCITAVANJE_POPUSTIH_CIJENA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_EXIT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_UCITAVANJE_OTVORENOG_RACUNA As Infragistics.Win.Misc.UltraButton
End Class
