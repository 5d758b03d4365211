<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE))
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance68 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_SKLADISTE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_UREDIVANJE_RACUNA = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_PONUDE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_KALKULATOR = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_IZVJESTAJI = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_EXIT = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_OPCIJE_DODATNE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_NAPOJNICE = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_Option_SKLADISTE
        '
        Me.btn_Option_SKLADISTE.AcceptsFocus = False
        Me.btn_Option_SKLADISTE.AccessibleDescription = ""
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Me.btn_Option_SKLADISTE.Appearance = Appearance5
        Me.btn_Option_SKLADISTE.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.btn_Option_SKLADISTE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_SKLADISTE.Location = New System.Drawing.Point(10, 150)
        Me.btn_Option_SKLADISTE.Name = "btn_Option_SKLADISTE"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_SKLADISTE.PressedAppearance = Appearance28
        Me.btn_Option_SKLADISTE.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_SKLADISTE.TabIndex = 2
        Me.btn_Option_SKLADISTE.Text = "X Skladiste"
        Me.btn_Option_SKLADISTE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_UREDIVANJE_RACUNA
        '
        Me.btn_Option_UREDIVANJE_RACUNA.AcceptsFocus = False
        Me.btn_Option_UREDIVANJE_RACUNA.AccessibleDescription = ""
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        Me.btn_Option_UREDIVANJE_RACUNA.Appearance = Appearance29
        Me.btn_Option_UREDIVANJE_RACUNA.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.btn_Option_UREDIVANJE_RACUNA.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_UREDIVANJE_RACUNA.Location = New System.Drawing.Point(10, 80)
        Me.btn_Option_UREDIVANJE_RACUNA.Name = "btn_Option_UREDIVANJE_RACUNA"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_UREDIVANJE_RACUNA.PressedAppearance = Appearance30
        Me.btn_Option_UREDIVANJE_RACUNA.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_UREDIVANJE_RACUNA.TabIndex = 1
        Me.btn_Option_UREDIVANJE_RACUNA.Text = "X Uredivanje racuna"
        Me.btn_Option_UREDIVANJE_RACUNA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_PONUDE
        '
        Me.btn_Option_PONUDE.AcceptsFocus = False
        Me.btn_Option_PONUDE.AccessibleDescription = ""
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Me.btn_Option_PONUDE.Appearance = Appearance31
        Me.btn_Option_PONUDE.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.btn_Option_PONUDE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_PONUDE.Location = New System.Drawing.Point(10, 220)
        Me.btn_Option_PONUDE.Name = "btn_Option_PONUDE"
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_PONUDE.PressedAppearance = Appearance32
        Me.btn_Option_PONUDE.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_PONUDE.TabIndex = 3
        Me.btn_Option_PONUDE.Text = "X Ponude"
        Me.btn_Option_PONUDE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_KALKULATOR
        '
        Me.btn_Option_KALKULATOR.AcceptsFocus = False
        Me.btn_Option_KALKULATOR.AccessibleDescription = ""
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.Image = CType(resources.GetObject("Appearance67.Image"), Object)
        Me.btn_Option_KALKULATOR.Appearance = Appearance33
        Me.btn_Option_KALKULATOR.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.btn_Option_KALKULATOR.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_KALKULATOR.Location = New System.Drawing.Point(10, 430)
        Me.btn_Option_KALKULATOR.Name = "btn_Option_KALKULATOR"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_KALKULATOR.PressedAppearance = Appearance34
        Me.btn_Option_KALKULATOR.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_KALKULATOR.TabIndex = 6
        Me.btn_Option_KALKULATOR.Text = "X Kalkulator"
        Me.btn_Option_KALKULATOR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_IZVJESTAJI
        '
        Me.btn_Option_IZVJESTAJI.AcceptsFocus = False
        Me.btn_Option_IZVJESTAJI.AccessibleDescription = ""
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Me.btn_Option_IZVJESTAJI.Appearance = Appearance3
        Me.btn_Option_IZVJESTAJI.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.btn_Option_IZVJESTAJI.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_IZVJESTAJI.Location = New System.Drawing.Point(10, 10)
        Me.btn_Option_IZVJESTAJI.Name = "btn_Option_IZVJESTAJI"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_IZVJESTAJI.PressedAppearance = Appearance4
        Me.btn_Option_IZVJESTAJI.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_IZVJESTAJI.TabIndex = 0
        Me.btn_Option_IZVJESTAJI.Text = "X Izvjestaji"
        Me.btn_Option_IZVJESTAJI.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_EXIT
        '
        Me.btn_Option_EXIT.AcceptsFocus = False
        Appearance35.BackColor = System.Drawing.Color.SteelBlue
        Appearance35.BackColor2 = System.Drawing.Color.Black
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.FontData.BoldAsString = "True"
        Appearance35.ForeColor = System.Drawing.Color.White
        Appearance35.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance35.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance35.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btn_Option_EXIT.Appearance = Appearance35
        Me.btn_Option_EXIT.BackColorInternal = System.Drawing.Color.Gray
        Me.btn_Option_EXIT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_EXIT.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_EXIT.Location = New System.Drawing.Point(10, 500)
        Me.btn_Option_EXIT.Margin = New System.Windows.Forms.Padding(5)
        Me.btn_Option_EXIT.Name = "btn_Option_EXIT"
        Appearance66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Option_EXIT.PressedAppearance = Appearance66
        Me.btn_Option_EXIT.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_EXIT.TabIndex = 7
        Me.btn_Option_EXIT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_OPCIJE_DODATNE
        '
        Me.btn_Option_OPCIJE_DODATNE.AcceptsFocus = False
        Me.btn_Option_OPCIJE_DODATNE.AccessibleDescription = ""
        Appearance67.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance67.Image = CType(resources.GetObject("Appearance65.Image"), Object)
        Me.btn_Option_OPCIJE_DODATNE.Appearance = Appearance67
        Me.btn_Option_OPCIJE_DODATNE.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_OPCIJE_DODATNE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_OPCIJE_DODATNE.Location = New System.Drawing.Point(10, 360)
        Me.btn_Option_OPCIJE_DODATNE.Name = "btn_Option_OPCIJE_DODATNE"
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_OPCIJE_DODATNE.PressedAppearance = Appearance68
        Me.btn_Option_OPCIJE_DODATNE.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_OPCIJE_DODATNE.TabIndex = 5
        Me.btn_Option_OPCIJE_DODATNE.Text = "X Dodatne opcije"
        Me.btn_Option_OPCIJE_DODATNE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_NAPOJNICE
        '
        Me.btn_Option_NAPOJNICE.AcceptsFocus = False
        Me.btn_Option_NAPOJNICE.AccessibleDescription = ""
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btn_Option_NAPOJNICE.Appearance = Appearance1
        Me.btn_Option_NAPOJNICE.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.btn_Option_NAPOJNICE.ImageSize = New System.Drawing.Size(48, 48)
        Me.btn_Option_NAPOJNICE.Location = New System.Drawing.Point(10, 290)
        Me.btn_Option_NAPOJNICE.Name = "btn_Option_NAPOJNICE"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_NAPOJNICE.PressedAppearance = Appearance2
        Me.btn_Option_NAPOJNICE.Size = New System.Drawing.Size(348, 64)
        Me.btn_Option_NAPOJNICE.TabIndex = 4
        Me.btn_Option_NAPOJNICE.Text = "X Napojnice"
        Me.btn_Option_NAPOJNICE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OPCIJE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(368, 572)
        Me.Controls.Add(Me.btn_Option_NAPOJNICE)
        Me.Controls.Add(Me.btn_Option_OPCIJE_DODATNE)
        Me.Controls.Add(Me.btn_Option_EXIT)
        Me.Controls.Add(Me.btn_Option_SKLADISTE)
        Me.Controls.Add(Me.btn_Option_UREDIVANJE_RACUNA)
        Me.Controls.Add(Me.btn_Option_PONUDE)
        Me.Controls.Add(Me.btn_Option_KALKULATOR)
        Me.Controls.Add(Me.btn_Option_IZVJESTAJI)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Djelatnik_OPCIJE"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_SKLADISTE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_UREDIVANJE_RACUNA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_PONUDE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_KALKULATOR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_IZVJESTAJI As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_EXIT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_OPCIJE_DODATNE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_NAPOJNICE As Infragistics.Win.Misc.UltraButton
End Class
