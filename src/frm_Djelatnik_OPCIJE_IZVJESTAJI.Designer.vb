<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE_IZVJESTAJI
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
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE_IZVJESTAJI))
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance91 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance92 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance93 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance94 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance89 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance90 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance87 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance88 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_EXIT = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_Option_EXIT
        '
        Me.btn_Option_EXIT.AcceptsFocus = False
        Appearance3.BackColor = System.Drawing.Color.SteelBlue
        Appearance3.BackColor2 = System.Drawing.Color.Black
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Option_EXIT.Appearance = Appearance3
        Me.btn_Option_EXIT.BackColorInternal = System.Drawing.Color.Gray
        Me.btn_Option_EXIT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_EXIT.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_EXIT.Location = New System.Drawing.Point(10, 538)
        Me.btn_Option_EXIT.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Option_EXIT.Name = "btn_Option_EXIT"
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Option_EXIT.PressedAppearance = Appearance4
        Me.btn_Option_EXIT.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_EXIT.TabIndex = 8
        Me.btn_Option_EXIT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK
        '
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.AcceptsFocus = False
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.AccessibleDescription = ""
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.Appearance = Appearance1
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.Location = New System.Drawing.Point(10, 10)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.Name = "btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.PressedAppearance = Appearance2
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.TabIndex = 0
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.Text = "X Dnevni izvještaj djelatnika"
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DNEVNI_FIN_IZVJESTAJ
        '
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.AcceptsFocus = False
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.AccessibleDescription = ""
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.Appearance = Appearance5
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.Location = New System.Drawing.Point(10, 76)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.Name = "btn_Option_DNEVNI_FIN_IZVJESTAJ"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.PressedAppearance = Appearance6
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.TabIndex = 1
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.Text = "X Dnevni financijski izvještaj"
        Me.btn_Option_DNEVNI_FIN_IZVJESTAJ.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_KNJIGA_DNEVNIH_PROMETA
        '
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.AcceptsFocus = False
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.AccessibleDescription = ""
        Appearance91.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance91.Image = CType(resources.GetObject("Appearance91.Image"), Object)
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.Appearance = Appearance91
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.Location = New System.Drawing.Point(10, 406)
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.Name = "btn_Option_KNJIGA_DNEVNIH_PROMETA"
        Appearance92.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.PressedAppearance = Appearance92
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.TabIndex = 6
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.Text = "X Knjiga dnevnih prometa"
        Me.btn_Option_KNJIGA_DNEVNIH_PROMETA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DNEVNA_PRODAJA_ARTIKALA
        '
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.AcceptsFocus = False
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.AccessibleDescription = ""
        Appearance93.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance93.Image = CType(resources.GetObject("Appearance93.Image"), Object)
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.Appearance = Appearance93
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.Location = New System.Drawing.Point(10, 472)
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.Name = "btn_Option_DNEVNA_PRODAJA_ARTIKALA"
        Appearance94.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.PressedAppearance = Appearance94
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.TabIndex = 7
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.Text = "X Dnevna prodaja artikala"
        Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE
        '
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.AcceptsFocus = False
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.AccessibleDescription = ""
        Appearance89.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance89.Image = CType(resources.GetObject("Appearance89.Image"), Object)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.Appearance = Appearance89
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.Location = New System.Drawing.Point(10, 340)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.Name = "btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE"
        Appearance90.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.PressedAppearance = Appearance90
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.TabIndex = 5
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.Text = "X Dnevni izvještaj prometa i napojnica zbirno"
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK
        '
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.AcceptsFocus = False
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.AccessibleDescription = ""
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.Appearance = Appearance13
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.Location = New System.Drawing.Point(10, 274)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.Name = "btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.PressedAppearance = Appearance14
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.TabIndex = 4
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.Text = "X Dnevni izvještaj prometa i napojnica zbirno za djelatnika"
        Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK
        '
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.AcceptsFocus = False
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.AccessibleDescription = ""
        Appearance87.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance87.Image = CType(resources.GetObject("Appearance87.Image"), Object)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.Appearance = Appearance87
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.Location = New System.Drawing.Point(10, 142)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.Name = "btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK"
        Appearance88.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.PressedAppearance = Appearance88
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.TabIndex = 2
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.Text = "X Dnevni izvještaj napojnica za djelatnika"
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE
        '
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.AcceptsFocus = False
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.AccessibleDescription = ""
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.Appearance = Appearance11
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.Location = New System.Drawing.Point(10, 208)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.Name = "btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.PressedAppearance = Appearance12
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.Size = New System.Drawing.Size(356, 60)
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.TabIndex = 3
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.Text = "X Dnevni izvještaj napojnica"
        Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OPCIJE_IZVJESTAJI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(376, 604)
        Me.Controls.Add(Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE)
        Me.Controls.Add(Me.btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK)
        Me.Controls.Add(Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK)
        Me.Controls.Add(Me.btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE)
        Me.Controls.Add(Me.btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK)
        Me.Controls.Add(Me.btn_Option_DNEVNI_FIN_IZVJESTAJ)
        Me.Controls.Add(Me.btn_Option_KNJIGA_DNEVNIH_PROMETA)
        Me.Controls.Add(Me.btn_Option_DNEVNA_PRODAJA_ARTIKALA)
        Me.Controls.Add(Me.btn_Option_EXIT)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE_IZVJESTAJI"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_OPCIJE_IZVJESTAJI"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_EXIT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DNEVNI_FIN_IZVJESTAJ_DJELATNIK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DNEVNI_FIN_IZVJESTAJ As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_KNJIGA_DNEVNIH_PROMETA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DNEVNA_PRODAJA_ARTIKALA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DNEVNI_IZVJESTAJ_PROMET_NAPOJNICE_DJELATNIK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE_DJELATNIK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DNEVNI_IZVJESTAJ_NAPOJNICE As Infragistics.Win.Misc.UltraButton
End Class
