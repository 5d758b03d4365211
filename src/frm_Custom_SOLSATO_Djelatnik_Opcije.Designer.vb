<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Custom_SOLSATO_Djelatnik_Opcije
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Custom_SOLSATO_Djelatnik_Opcije))
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_Option_Skladiste_Narudzbenice = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_Skladiste_NarudzbeniceLista = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_Skladiste_PrimkeLista = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Kalkulator = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_Fisk_Status = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_Skladiste_Primke = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ListaRacuna = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_ChangeUser = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.btn_Option_Fisk_DnevnaProdajaArtikala = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DayUserFinance = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_DayFinanceAccount = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_Solsato_Centrala = New Infragistics.Win.Misc.UltraButton()
        Me.btn_Option_BillDiscount = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_Option_Skladiste_Narudzbenice
        '
        Me.btn_Option_Skladiste_Narudzbenice.AcceptsFocus = False
        Me.btn_Option_Skladiste_Narudzbenice.AccessibleDescription = "2"
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_Skladiste_Narudzbenice.Appearance = Appearance1
        Me.btn_Option_Skladiste_Narudzbenice.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_Skladiste_Narudzbenice.Location = New System.Drawing.Point(263, 369)
        Me.btn_Option_Skladiste_Narudzbenice.Name = "btn_Option_Skladiste_Narudzbenice"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_Skladiste_Narudzbenice.PressedAppearance = Appearance2
        Me.btn_Option_Skladiste_Narudzbenice.Size = New System.Drawing.Size(246, 68)
        Me.btn_Option_Skladiste_Narudzbenice.TabIndex = 12
        Me.btn_Option_Skladiste_Narudzbenice.Text = "Upis narudžbenice"
        Me.btn_Option_Skladiste_Narudzbenice.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_Skladiste_NarudzbeniceLista
        '
        Me.btn_Option_Skladiste_NarudzbeniceLista.AcceptsFocus = False
        Me.btn_Option_Skladiste_NarudzbeniceLista.AccessibleDescription = "2"
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_Skladiste_NarudzbeniceLista.Appearance = Appearance3
        Me.btn_Option_Skladiste_NarudzbeniceLista.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_Skladiste_NarudzbeniceLista.Location = New System.Drawing.Point(11, 369)
        Me.btn_Option_Skladiste_NarudzbeniceLista.Name = "btn_Option_Skladiste_NarudzbeniceLista"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_Skladiste_NarudzbeniceLista.PressedAppearance = Appearance4
        Me.btn_Option_Skladiste_NarudzbeniceLista.Size = New System.Drawing.Size(246, 68)
        Me.btn_Option_Skladiste_NarudzbeniceLista.TabIndex = 11
        Me.btn_Option_Skladiste_NarudzbeniceLista.Text = "Lista narudžbenica"
        Me.btn_Option_Skladiste_NarudzbeniceLista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_Skladiste_PrimkeLista
        '
        Me.btn_Option_Skladiste_PrimkeLista.AcceptsFocus = False
        Me.btn_Option_Skladiste_PrimkeLista.AccessibleDescription = "2"
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.Green
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_Skladiste_PrimkeLista.Appearance = Appearance5
        Me.btn_Option_Skladiste_PrimkeLista.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_Skladiste_PrimkeLista.Location = New System.Drawing.Point(11, 295)
        Me.btn_Option_Skladiste_PrimkeLista.Name = "btn_Option_Skladiste_PrimkeLista"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_Skladiste_PrimkeLista.PressedAppearance = Appearance6
        Me.btn_Option_Skladiste_PrimkeLista.Size = New System.Drawing.Size(246, 68)
        Me.btn_Option_Skladiste_PrimkeLista.TabIndex = 9
        Me.btn_Option_Skladiste_PrimkeLista.Text = "Lista primki"
        Me.btn_Option_Skladiste_PrimkeLista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Kalkulator
        '
        Me.btn_Kalkulator.AcceptsFocus = False
        Me.btn_Kalkulator.AccessibleDescription = "6"
        Appearance7.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance7.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.btn_Kalkulator.Appearance = Appearance7
        Me.btn_Kalkulator.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Kalkulator.Location = New System.Drawing.Point(11, 221)
        Me.btn_Kalkulator.Name = "btn_Kalkulator"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Kalkulator.PressedAppearance = Appearance8
        Me.btn_Kalkulator.Size = New System.Drawing.Size(168, 68)
        Me.btn_Kalkulator.TabIndex = 6
        Me.btn_Kalkulator.Text = "x Kalkulator"
        Me.btn_Kalkulator.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_Fisk_Status
        '
        Me.btn_Option_Fisk_Status.AcceptsFocus = False
        Me.btn_Option_Fisk_Status.AccessibleDescription = "4"
        Appearance9.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance9.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_Fisk_Status.Appearance = Appearance9
        Me.btn_Option_Fisk_Status.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_Fisk_Status.Location = New System.Drawing.Point(359, 221)
        Me.btn_Option_Fisk_Status.Name = "btn_Option_Fisk_Status"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_Fisk_Status.PressedAppearance = Appearance10
        Me.btn_Option_Fisk_Status.Size = New System.Drawing.Size(150, 68)
        Me.btn_Option_Fisk_Status.TabIndex = 8
        Me.btn_Option_Fisk_Status.Text = "x Status fiskalizacije"
        Me.btn_Option_Fisk_Status.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_Skladiste_Primke
        '
        Me.btn_Option_Skladiste_Primke.AcceptsFocus = False
        Me.btn_Option_Skladiste_Primke.AccessibleDescription = "2"
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.Green
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_Skladiste_Primke.Appearance = Appearance11
        Me.btn_Option_Skladiste_Primke.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_Skladiste_Primke.Location = New System.Drawing.Point(263, 295)
        Me.btn_Option_Skladiste_Primke.Name = "btn_Option_Skladiste_Primke"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_Skladiste_Primke.PressedAppearance = Appearance12
        Me.btn_Option_Skladiste_Primke.Size = New System.Drawing.Size(246, 68)
        Me.btn_Option_Skladiste_Primke.TabIndex = 10
        Me.btn_Option_Skladiste_Primke.Text = "Upis primke"
        Me.btn_Option_Skladiste_Primke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ListaRacuna
        '
        Me.btn_Option_ListaRacuna.AcceptsFocus = False
        Me.btn_Option_ListaRacuna.AccessibleDescription = "6"
        Appearance13.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance13.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_ListaRacuna.Appearance = Appearance13
        Me.btn_Option_ListaRacuna.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_ListaRacuna.Location = New System.Drawing.Point(185, 221)
        Me.btn_Option_ListaRacuna.Name = "btn_Option_ListaRacuna"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ListaRacuna.PressedAppearance = Appearance14
        Me.btn_Option_ListaRacuna.Size = New System.Drawing.Size(168, 68)
        Me.btn_Option_ListaRacuna.TabIndex = 7
        Me.btn_Option_ListaRacuna.Text = "x Lista računa"
        Me.btn_Option_ListaRacuna.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_ChangeUser
        '
        Me.btn_Option_ChangeUser.AcceptsFocus = False
        Me.btn_Option_ChangeUser.AccessibleDescription = "1"
        Appearance15.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance15.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_ChangeUser.Appearance = Appearance15
        Me.btn_Option_ChangeUser.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_ChangeUser.Location = New System.Drawing.Point(11, 147)
        Me.btn_Option_ChangeUser.Name = "btn_Option_ChangeUser"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_ChangeUser.PressedAppearance = Appearance16
        Me.btn_Option_ChangeUser.Size = New System.Drawing.Size(246, 68)
        Me.btn_Option_ChangeUser.TabIndex = 4
        Me.btn_Option_ChangeUser.Text = "x Trenutni izlaz iz računa"
        Me.btn_Option_ChangeUser.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(8, 6)
        Me.lbl_main.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(504, 64)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "IZBORNIK PROGRAMA"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Option_Fisk_DnevnaProdajaArtikala
        '
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.AcceptsFocus = False
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.AccessibleDescription = "7"
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.Appearance = Appearance17
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.Location = New System.Drawing.Point(359, 73)
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.Name = "btn_Option_Fisk_DnevnaProdajaArtikala"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.PressedAppearance = Appearance18
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.Size = New System.Drawing.Size(150, 68)
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.TabIndex = 3
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.Text = "x Dnevna prodaja artikala"
        Me.btn_Option_Fisk_DnevnaProdajaArtikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DayUserFinance
        '
        Me.btn_Option_DayUserFinance.AcceptsFocus = False
        Me.btn_Option_DayUserFinance.AccessibleDescription = "4"
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_DayUserFinance.Appearance = Appearance19
        Me.btn_Option_DayUserFinance.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_DayUserFinance.Location = New System.Drawing.Point(11, 73)
        Me.btn_Option_DayUserFinance.Name = "btn_Option_DayUserFinance"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DayUserFinance.PressedAppearance = Appearance20
        Me.btn_Option_DayUserFinance.Size = New System.Drawing.Size(168, 68)
        Me.btn_Option_DayUserFinance.TabIndex = 1
        Me.btn_Option_DayUserFinance.Text = "x Dnevni izvještaj djelatnika"
        Me.btn_Option_DayUserFinance.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_DayFinanceAccount
        '
        Me.btn_Option_DayFinanceAccount.AcceptsFocus = False
        Me.btn_Option_DayFinanceAccount.AccessibleDescription = "5"
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Appearance21.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_DayFinanceAccount.Appearance = Appearance21
        Me.btn_Option_DayFinanceAccount.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_DayFinanceAccount.Location = New System.Drawing.Point(185, 73)
        Me.btn_Option_DayFinanceAccount.Name = "btn_Option_DayFinanceAccount"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_DayFinanceAccount.PressedAppearance = Appearance22
        Me.btn_Option_DayFinanceAccount.Size = New System.Drawing.Size(168, 68)
        Me.btn_Option_DayFinanceAccount.TabIndex = 2
        Me.btn_Option_DayFinanceAccount.Text = "x Dnevni financijski izvještaj"
        Me.btn_Option_DayFinanceAccount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.AccessibleDescription = "UltraButton_Cancel"
        Appearance23.BackColor = System.Drawing.Color.Red
        Appearance23.BackColor2 = System.Drawing.Color.Maroon
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance23
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(11, 519)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance24
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(498, 68)
        Me.UltraButton_Cancel.TabIndex = 14
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_Solsato_Centrala
        '
        Me.btn_Option_Solsato_Centrala.AcceptsFocus = False
        Me.btn_Option_Solsato_Centrala.AccessibleDescription = "2"
        Appearance25.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance25.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_Solsato_Centrala.Appearance = Appearance25
        Me.btn_Option_Solsato_Centrala.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_Option_Solsato_Centrala.Location = New System.Drawing.Point(12, 443)
        Me.btn_Option_Solsato_Centrala.Name = "btn_Option_Solsato_Centrala"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_Solsato_Centrala.PressedAppearance = Appearance26
        Me.btn_Option_Solsato_Centrala.Size = New System.Drawing.Size(497, 68)
        Me.btn_Option_Solsato_Centrala.TabIndex = 13
        Me.btn_Option_Solsato_Centrala.Text = "x PEKARA GARDETRA - CENTRALA"
        Me.btn_Option_Solsato_Centrala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_Option_BillDiscount
        '
        Me.btn_Option_BillDiscount.AcceptsFocus = False
        Me.btn_Option_BillDiscount.AccessibleDescription = "2"
        Appearance27.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance27.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.ForeColor = System.Drawing.Color.Black
        Me.btn_Option_BillDiscount.Appearance = Appearance27
        Me.btn_Option_BillDiscount.Font = New System.Drawing.Font("Tahoma", 13.0!)
        Me.btn_Option_BillDiscount.Location = New System.Drawing.Point(263, 147)
        Me.btn_Option_BillDiscount.Name = "btn_Option_BillDiscount"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_Option_BillDiscount.PressedAppearance = Appearance28
        Me.btn_Option_BillDiscount.Size = New System.Drawing.Size(246, 68)
        Me.btn_Option_BillDiscount.TabIndex = 5
        Me.btn_Option_BillDiscount.Text = "x Popust za račun"
        Me.btn_Option_BillDiscount.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Custom_SOLSATO_Djelatnik_Opcije
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(520, 598)
        Me.Controls.Add(Me.btn_Option_Solsato_Centrala)
        Me.Controls.Add(Me.btn_Option_Skladiste_Narudzbenice)
        Me.Controls.Add(Me.btn_Option_Skladiste_NarudzbeniceLista)
        Me.Controls.Add(Me.btn_Option_Skladiste_PrimkeLista)
        Me.Controls.Add(Me.btn_Kalkulator)
        Me.Controls.Add(Me.btn_Option_Fisk_Status)
        Me.Controls.Add(Me.btn_Option_Skladiste_Primke)
        Me.Controls.Add(Me.btn_Option_ListaRacuna)
        Me.Controls.Add(Me.btn_Option_ChangeUser)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.btn_Option_Fisk_DnevnaProdajaArtikala)
        Me.Controls.Add(Me.btn_Option_BillDiscount)
        Me.Controls.Add(Me.btn_Option_DayUserFinance)
        Me.Controls.Add(Me.btn_Option_DayFinanceAccount)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Custom_SOLSATO_Djelatnik_Opcije"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Custom_SOLSATO_Djelatnik_Opcije"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Option_Skladiste_Narudzbenice As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_Skladiste_NarudzbeniceLista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_Skladiste_PrimkeLista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Kalkulator As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_Fisk_Status As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_Skladiste_Primke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ListaRacuna As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_ChangeUser As Infragistics.Win.Misc.UltraButton
    Private WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents btn_Option_Fisk_DnevnaProdajaArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DayUserFinance As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_DayFinanceAccount As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_Solsato_Centrala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_Option_BillDiscount As Infragistics.Win.Misc.UltraButton
End Class
