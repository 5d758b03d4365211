<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ERacun_Attachments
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
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ERacun_Attachments))
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20_2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_opt_F_Option = New System.Windows.Forms.Label()
        Me.UltraButton_DOC1_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.UltraButton_DOC2_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.UltraButton_DOC3_Select = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_DOC2_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_DOC1_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_DOC3_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.OpenFileDialog_DOC = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.txt_poslovni_proces = New System.Windows.Forms.TextBox()
        Me.UltraButton_POSLOVNI_PROCES = New Infragistics.Win.Misc.UltraButton()
        Me.txt_link_DOC1 = New System.Windows.Forms.TextBox()
        Me.txt_link_DOC2 = New System.Windows.Forms.TextBox()
        Me.txt_link_DOC3 = New System.Windows.Forms.TextBox()
        Me.lbl_stat8 = New System.Windows.Forms.Label()
        Me.txt_broj_narudzbenice = New System.Windows.Forms.TextBox()
        Me.txt_sifra_poslovne_jedinice = New System.Windows.Forms.TextBox()
        Me.lbl_stat7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance19
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(225, 527)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance20
        Me.UltraButton_OK.Size = New System.Drawing.Size(200, 72)
        Me.UltraButton_OK.TabIndex = 22
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance5
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(435, 527)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance6
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(200, 72)
        Me.UltraButton_Cancel.TabIndex = 23
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_opt_F_Option
        '
        Me.lab_opt_F_Option.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_opt_F_Option.ForeColor = System.Drawing.Color.Gold
        Me.lab_opt_F_Option.Location = New System.Drawing.Point(0, 582)
        Me.lab_opt_F_Option.Name = "lab_opt_F_Option"
        Me.lab_opt_F_Option.Size = New System.Drawing.Size(643, 26)
        Me.lab_opt_F_Option.TabIndex = 21
        Me.lab_opt_F_Option.Text = "x  ENTER - Nastavak    ESC - Izlaz"
        Me.lab_opt_F_Option.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_DOC1_Select
        '
        Me.UltraButton_DOC1_Select.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_DOC1_Select.Appearance = Appearance15
        Me.UltraButton_DOC1_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_DOC1_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_DOC1_Select.Location = New System.Drawing.Point(499, 316)
        Me.UltraButton_DOC1_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_DOC1_Select.Name = "UltraButton_DOC1_Select"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DOC1_Select.PressedAppearance = Appearance16
        Me.UltraButton_DOC1_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_DOC1_Select.TabIndex = 11
        Me.UltraButton_DOC1_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(12, 318)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat1.TabIndex = 9
        Me.lbl_stat1.Text = "x Dokument 1:"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_main.Location = New System.Drawing.Point(9, 6)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(623, 85)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x DODATNE INFORMACIJE VEZANE UZ SLANJE ERACUNA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_description.Location = New System.Drawing.Point(12, 261)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(623, 52)
        Me.lbl_description.TabIndex = 8
        Me.lbl_description.Text = resources.GetString("lbl_description.Text")
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat2
        '
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(12, 382)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat2.TabIndex = 13
        Me.lbl_stat2.Text = "x Dokument 2:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_DOC2_Select
        '
        Me.UltraButton_DOC2_Select.AcceptsFocus = False
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.ForeColor = System.Drawing.Color.White
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_DOC2_Select.Appearance = Appearance22
        Me.UltraButton_DOC2_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_DOC2_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_DOC2_Select.Location = New System.Drawing.Point(499, 380)
        Me.UltraButton_DOC2_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_DOC2_Select.Name = "UltraButton_DOC2_Select"
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DOC2_Select.PressedAppearance = Appearance23
        Me.UltraButton_DOC2_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_DOC2_Select.TabIndex = 15
        Me.UltraButton_DOC2_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat3
        '
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(12, 446)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(138, 31)
        Me.lbl_stat3.TabIndex = 17
        Me.lbl_stat3.Text = "x Dokument 3:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_DOC3_Select
        '
        Me.UltraButton_DOC3_Select.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_DOC3_Select.Appearance = Appearance17
        Me.UltraButton_DOC3_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_DOC3_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_DOC3_Select.Location = New System.Drawing.Point(499, 444)
        Me.UltraButton_DOC3_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_DOC3_Select.Name = "UltraButton_DOC3_Select"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DOC3_Select.PressedAppearance = Appearance18
        Me.UltraButton_DOC3_Select.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_DOC3_Select.TabIndex = 19
        Me.UltraButton_DOC3_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_DOC2_Clear
        '
        Me.UltraButton_DOC2_Clear.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_DOC2_Clear.Appearance = Appearance11
        Me.UltraButton_DOC2_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_DOC2_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_DOC2_Clear.Location = New System.Drawing.Point(575, 380)
        Me.UltraButton_DOC2_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_DOC2_Clear.Name = "UltraButton_DOC2_Clear"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DOC2_Clear.PressedAppearance = Appearance12
        Me.UltraButton_DOC2_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_DOC2_Clear.TabIndex = 16
        Me.UltraButton_DOC2_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_DOC1_Clear
        '
        Me.UltraButton_DOC1_Clear.AcceptsFocus = False
        Appearance20_2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance20_2.FontData.BoldAsString = "True"
        Appearance20_2.ForeColor = System.Drawing.Color.White
        Appearance20_2.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance20_2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20_2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_DOC1_Clear.Appearance = Appearance20_2
        Me.UltraButton_DOC1_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_DOC1_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_DOC1_Clear.Location = New System.Drawing.Point(575, 316)
        Me.UltraButton_DOC1_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_DOC1_Clear.Name = "UltraButton_DOC1_Clear"
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DOC1_Clear.PressedAppearance = Appearance21
        Me.UltraButton_DOC1_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_DOC1_Clear.TabIndex = 12
        Me.UltraButton_DOC1_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_DOC3_Clear
        '
        Me.UltraButton_DOC3_Clear.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_DOC3_Clear.Appearance = Appearance9
        Me.UltraButton_DOC3_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_DOC3_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_DOC3_Clear.Location = New System.Drawing.Point(575, 444)
        Me.UltraButton_DOC3_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_DOC3_Clear.Name = "UltraButton_DOC3_Clear"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_DOC3_Clear.PressedAppearance = Appearance10
        Me.UltraButton_DOC3_Clear.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_DOC3_Clear.TabIndex = 20
        Me.UltraButton_DOC3_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat4
        '
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(12, 114)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(170, 31)
        Me.lbl_stat4.TabIndex = 1
        Me.lbl_stat4.Text = "x Poslovni proces:"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_poslovni_proces
        '
        Me.txt_poslovni_proces.BackColor = System.Drawing.Color.White
        Me.txt_poslovni_proces.ForeColor = System.Drawing.Color.Black
        Me.txt_poslovni_proces.Location = New System.Drawing.Point(188, 114)
        Me.txt_poslovni_proces.MaxLength = 25
        Me.txt_poslovni_proces.Name = "txt_poslovni_proces"
        Me.txt_poslovni_proces.ReadOnly = True
        Me.txt_poslovni_proces.Size = New System.Drawing.Size(124, 30)
        Me.txt_poslovni_proces.TabIndex = 2
        Me.txt_poslovni_proces.Text = "xP10"
        '
        'UltraButton_POSLOVNI_PROCES
        '
        Me.UltraButton_POSLOVNI_PROCES.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_POSLOVNI_PROCES.Appearance = Appearance13
        Me.UltraButton_POSLOVNI_PROCES.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_POSLOVNI_PROCES.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_POSLOVNI_PROCES.Location = New System.Drawing.Point(320, 114)
        Me.UltraButton_POSLOVNI_PROCES.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_POSLOVNI_PROCES.Name = "UltraButton_POSLOVNI_PROCES"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_POSLOVNI_PROCES.PressedAppearance = Appearance14
        Me.UltraButton_POSLOVNI_PROCES.Size = New System.Drawing.Size(54, 33)
        Me.UltraButton_POSLOVNI_PROCES.TabIndex = 3
        Me.UltraButton_POSLOVNI_PROCES.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_link_DOC1
        '
        Me.txt_link_DOC1.BackColor = System.Drawing.Color.White
        Me.txt_link_DOC1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_link_DOC1.ForeColor = System.Drawing.Color.Black
        Me.txt_link_DOC1.Location = New System.Drawing.Point(33, 351)
        Me.txt_link_DOC1.MaxLength = 50
        Me.txt_link_DOC1.Name = "txt_link_DOC1"
        Me.txt_link_DOC1.ReadOnly = True
        Me.txt_link_DOC1.Size = New System.Drawing.Size(597, 22)
        Me.txt_link_DOC1.TabIndex = 10
        '
        'txt_link_DOC2
        '
        Me.txt_link_DOC2.BackColor = System.Drawing.Color.White
        Me.txt_link_DOC2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_link_DOC2.ForeColor = System.Drawing.Color.Black
        Me.txt_link_DOC2.Location = New System.Drawing.Point(35, 415)
        Me.txt_link_DOC2.MaxLength = 50
        Me.txt_link_DOC2.Name = "txt_link_DOC2"
        Me.txt_link_DOC2.ReadOnly = True
        Me.txt_link_DOC2.Size = New System.Drawing.Size(597, 22)
        Me.txt_link_DOC2.TabIndex = 14
        '
        'txt_link_DOC3
        '
        Me.txt_link_DOC3.BackColor = System.Drawing.Color.White
        Me.txt_link_DOC3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_link_DOC3.ForeColor = System.Drawing.Color.Black
        Me.txt_link_DOC3.Location = New System.Drawing.Point(35, 479)
        Me.txt_link_DOC3.MaxLength = 50
        Me.txt_link_DOC3.Name = "txt_link_DOC3"
        Me.txt_link_DOC3.ReadOnly = True
        Me.txt_link_DOC3.Size = New System.Drawing.Size(597, 22)
        Me.txt_link_DOC3.TabIndex = 18
        '
        'lbl_stat8
        '
        Me.lbl_stat8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat8.Location = New System.Drawing.Point(12, 220)
        Me.lbl_stat8.Name = "lbl_stat8"
        Me.lbl_stat8.Size = New System.Drawing.Size(279, 31)
        Me.lbl_stat8.TabIndex = 6
        Me.lbl_stat8.Text = "x Broj Narudzbenice:"
        Me.lbl_stat8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_broj_narudzbenice
        '
        Me.txt_broj_narudzbenice.BackColor = System.Drawing.Color.White
        Me.txt_broj_narudzbenice.ForeColor = System.Drawing.Color.Black
        Me.txt_broj_narudzbenice.Location = New System.Drawing.Point(297, 221)
        Me.txt_broj_narudzbenice.MaxLength = 30
        Me.txt_broj_narudzbenice.Name = "txt_broj_narudzbenice"
        Me.txt_broj_narudzbenice.Size = New System.Drawing.Size(332, 30)
        Me.txt_broj_narudzbenice.TabIndex = 7
        Me.txt_broj_narudzbenice.Text = "xP10"
        '
        'txt_sifra_poslovne_jedinice
        '
        Me.txt_sifra_poslovne_jedinice.BackColor = System.Drawing.Color.White
        Me.txt_sifra_poslovne_jedinice.ForeColor = System.Drawing.Color.Black
        Me.txt_sifra_poslovne_jedinice.Location = New System.Drawing.Point(297, 177)
        Me.txt_sifra_poslovne_jedinice.MaxLength = 30
        Me.txt_sifra_poslovne_jedinice.Name = "txt_sifra_poslovne_jedinice"
        Me.txt_sifra_poslovne_jedinice.Size = New System.Drawing.Size(332, 30)
        Me.txt_sifra_poslovne_jedinice.TabIndex = 5
        Me.txt_sifra_poslovne_jedinice.Text = "xP10"
        '
        'lbl_stat7
        '
        Me.lbl_stat7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat7.Location = New System.Drawing.Point(12, 176)
        Me.lbl_stat7.Name = "lbl_stat7"
        Me.lbl_stat7.Size = New System.Drawing.Size(279, 31)
        Me.lbl_stat7.TabIndex = 4
        Me.lbl_stat7.Text = "x Sifra poslovne jedinice kupca:"
        Me.lbl_stat7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Frm_ERacun_Attachments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(643, 608)
        Me.Controls.Add(Me.txt_sifra_poslovne_jedinice)
        Me.Controls.Add(Me.lbl_stat7)
        Me.Controls.Add(Me.txt_broj_narudzbenice)
        Me.Controls.Add(Me.lbl_stat8)
        Me.Controls.Add(Me.txt_link_DOC3)
        Me.Controls.Add(Me.txt_link_DOC2)
        Me.Controls.Add(Me.txt_link_DOC1)
        Me.Controls.Add(Me.UltraButton_POSLOVNI_PROCES)
        Me.Controls.Add(Me.txt_poslovni_proces)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.UltraButton_DOC3_Clear)
        Me.Controls.Add(Me.UltraButton_DOC1_Clear)
        Me.Controls.Add(Me.UltraButton_DOC2_Clear)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.UltraButton_DOC3_Select)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.UltraButton_DOC2_Select)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.UltraButton_DOC1_Select)
        Me.Controls.Add(Me.lab_opt_F_Option)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_ERacun_Attachments"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_ERacun_Attachments"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_opt_F_Option As System.Windows.Forms.Label
    Friend WithEvents UltraButton_DOC1_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_DOC2_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_DOC3_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_DOC2_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_DOC1_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_DOC3_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OpenFileDialog_DOC As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents txt_poslovni_proces As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton_POSLOVNI_PROCES As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_link_DOC1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_link_DOC2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_link_DOC3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat8 As System.Windows.Forms.Label
    Friend WithEvents txt_broj_narudzbenice As System.Windows.Forms.TextBox
    Friend WithEvents txt_sifra_poslovne_jedinice As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat7 As System.Windows.Forms.Label
End Class
