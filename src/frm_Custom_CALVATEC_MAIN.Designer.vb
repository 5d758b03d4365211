<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Custom_CALVATEC_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Custom_CALVATEC_Main))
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
        Me.UltraButton_Create_CSV = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.picbox_main = New System.Windows.Forms.PictureBox()
        Me.UltraButton_Primke_Lista = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_ListaRacuna_GrupaArtikala = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_StavkeRacuna_GrupaArtikala = New Infragistics.Win.Misc.UltraButton()
        Me.panel_buttons = New System.Windows.Forms.Panel()
        Me.UltraButton_PRODAJA_PO_SATIMA = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Prijenos_CSV = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_PROMET_PO_PLACANJIMA = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_SPEC_LISTA_RACUNA = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_KNJIGA_POPISA = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_RUC = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_Stat_1 = New System.Windows.Forms.Label()
        Me.lbl_Stat_3 = New System.Windows.Forms.Label()
        Me.lbl_Stat_4 = New System.Windows.Forms.Label()
        Me.lbl_profitni_centar = New System.Windows.Forms.Label()
        Me.lbl_def_folder = New System.Windows.Forms.Label()
        Me.lbl_backup_bat = New System.Windows.Forms.Label()
        Me.lbl_nap_uredaj = New System.Windows.Forms.Label()
        Me.lbl_Stat_2 = New System.Windows.Forms.Label()
        CType(Me.picbox_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraButton_Create_CSV
        '
        Me.UltraButton_Create_CSV.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Create_CSV.Appearance = Appearance1
        Me.UltraButton_Create_CSV.Location = New System.Drawing.Point(12, 390)
        Me.UltraButton_Create_CSV.Name = "UltraButton_Create_CSV"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Create_CSV.PressedAppearance = Appearance2
        Me.UltraButton_Create_CSV.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_Create_CSV.TabIndex = 7
        Me.UltraButton_Create_CSV.Text = "KREIRAJ CSV DATOTEKU"
        Me.UltraButton_Create_CSV.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.Image = resources.GetObject("Appearance4.Image")
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance3
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(12, 487)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance4
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_Cancel.TabIndex = 9
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'picbox_main
        '
        Me.picbox_main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picbox_main.Image = CType(resources.GetObject("picbox_main.Image"), System.Drawing.Image)
        Me.picbox_main.Location = New System.Drawing.Point(0, 0)
        Me.picbox_main.Name = "picbox_main"
        Me.picbox_main.Size = New System.Drawing.Size(750, 700)
        Me.picbox_main.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picbox_main.TabIndex = 14
        Me.picbox_main.TabStop = False
        '
        'UltraButton_Primke_Lista
        '
        Me.UltraButton_Primke_Lista.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Primke_Lista.Appearance = Appearance5
        Me.UltraButton_Primke_Lista.Location = New System.Drawing.Point(12, 102)
        Me.UltraButton_Primke_Lista.Name = "UltraButton_Primke_Lista"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Primke_Lista.PressedAppearance = Appearance6
        Me.UltraButton_Primke_Lista.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_Primke_Lista.TabIndex = 2
        Me.UltraButton_Primke_Lista.Text = "LISTA PRIMKI"
        Me.UltraButton_Primke_Lista.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_ListaRacuna_GrupaArtikala
        '
        Me.UltraButton_ListaRacuna_GrupaArtikala.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_ListaRacuna_GrupaArtikala.Appearance = Appearance7
        Me.UltraButton_ListaRacuna_GrupaArtikala.Location = New System.Drawing.Point(12, 6)
        Me.UltraButton_ListaRacuna_GrupaArtikala.Name = "UltraButton_ListaRacuna_GrupaArtikala"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_ListaRacuna_GrupaArtikala.PressedAppearance = Appearance8
        Me.UltraButton_ListaRacuna_GrupaArtikala.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_ListaRacuna_GrupaArtikala.TabIndex = 0
        Me.UltraButton_ListaRacuna_GrupaArtikala.Text = "LISTA RAČUNA ZA GRUPU ARTIKALA"
        Me.UltraButton_ListaRacuna_GrupaArtikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_StavkeRacuna_GrupaArtikala
        '
        Me.UltraButton_StavkeRacuna_GrupaArtikala.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_StavkeRacuna_GrupaArtikala.Appearance = Appearance9
        Me.UltraButton_StavkeRacuna_GrupaArtikala.Location = New System.Drawing.Point(12, 54)
        Me.UltraButton_StavkeRacuna_GrupaArtikala.Name = "UltraButton_StavkeRacuna_GrupaArtikala"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_StavkeRacuna_GrupaArtikala.PressedAppearance = Appearance10
        Me.UltraButton_StavkeRacuna_GrupaArtikala.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_StavkeRacuna_GrupaArtikala.TabIndex = 1
        Me.UltraButton_StavkeRacuna_GrupaArtikala.Text = "STAVKE RAČUNA ZA GRUPU ARTIKALA"
        Me.UltraButton_StavkeRacuna_GrupaArtikala.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'panel_buttons
        '
        Me.panel_buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_buttons.Controls.Add(Me.UltraButton_PRODAJA_PO_SATIMA)
        Me.panel_buttons.Controls.Add(Me.UltraButton_Prijenos_CSV)
        Me.panel_buttons.Controls.Add(Me.UltraButton_PROMET_PO_PLACANJIMA)
        Me.panel_buttons.Controls.Add(Me.UltraButton_SPEC_LISTA_RACUNA)
        Me.panel_buttons.Controls.Add(Me.UltraButton_KNJIGA_POPISA)
        Me.panel_buttons.Controls.Add(Me.UltraButton_RUC)
        Me.panel_buttons.Controls.Add(Me.UltraButton_ListaRacuna_GrupaArtikala)
        Me.panel_buttons.Controls.Add(Me.UltraButton_StavkeRacuna_GrupaArtikala)
        Me.panel_buttons.Controls.Add(Me.UltraButton_Create_CSV)
        Me.panel_buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.panel_buttons.Controls.Add(Me.UltraButton_Primke_Lista)
        Me.panel_buttons.Location = New System.Drawing.Point(756, 136)
        Me.panel_buttons.Name = "panel_buttons"
        Me.panel_buttons.Size = New System.Drawing.Size(243, 552)
        Me.panel_buttons.TabIndex = 0
        '
        'UltraButton_PRODAJA_PO_SATIMA
        '
        Me.UltraButton_PRODAJA_PO_SATIMA.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PRODAJA_PO_SATIMA.Appearance = Appearance11
        Me.UltraButton_PRODAJA_PO_SATIMA.Location = New System.Drawing.Point(12, 198)
        Me.UltraButton_PRODAJA_PO_SATIMA.Name = "UltraButton_PRODAJA_PO_SATIMA"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PRODAJA_PO_SATIMA.PressedAppearance = Appearance12
        Me.UltraButton_PRODAJA_PO_SATIMA.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_PRODAJA_PO_SATIMA.TabIndex = 10
        Me.UltraButton_PRODAJA_PO_SATIMA.Text = "PRODAJA PO SATIMA"
        Me.UltraButton_PRODAJA_PO_SATIMA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Prijenos_CSV
        '
        Me.UltraButton_Prijenos_CSV.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prijenos_CSV.Appearance = Appearance13
        Me.UltraButton_Prijenos_CSV.Location = New System.Drawing.Point(12, 438)
        Me.UltraButton_Prijenos_CSV.Name = "UltraButton_Prijenos_CSV"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Prijenos_CSV.PressedAppearance = Appearance14
        Me.UltraButton_Prijenos_CSV.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_Prijenos_CSV.TabIndex = 8
        Me.UltraButton_Prijenos_CSV.Text = "PRIJENOS CSV DATOTEKE"
        Me.UltraButton_Prijenos_CSV.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_PROMET_PO_PLACANJIMA
        '
        Me.UltraButton_PROMET_PO_PLACANJIMA.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PROMET_PO_PLACANJIMA.Appearance = Appearance15
        Me.UltraButton_PROMET_PO_PLACANJIMA.Location = New System.Drawing.Point(12, 343)
        Me.UltraButton_PROMET_PO_PLACANJIMA.Name = "UltraButton_PROMET_PO_PLACANJIMA"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_PROMET_PO_PLACANJIMA.PressedAppearance = Appearance16
        Me.UltraButton_PROMET_PO_PLACANJIMA.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_PROMET_PO_PLACANJIMA.TabIndex = 6
        Me.UltraButton_PROMET_PO_PLACANJIMA.Text = "PROMET PO VRSTAMA PLAĆANJA"
        Me.UltraButton_PROMET_PO_PLACANJIMA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_SPEC_LISTA_RACUNA
        '
        Me.UltraButton_SPEC_LISTA_RACUNA.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SPEC_LISTA_RACUNA.Appearance = Appearance17
        Me.UltraButton_SPEC_LISTA_RACUNA.Location = New System.Drawing.Point(12, 295)
        Me.UltraButton_SPEC_LISTA_RACUNA.Name = "UltraButton_SPEC_LISTA_RACUNA"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_SPEC_LISTA_RACUNA.PressedAppearance = Appearance18
        Me.UltraButton_SPEC_LISTA_RACUNA.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_SPEC_LISTA_RACUNA.TabIndex = 5
        Me.UltraButton_SPEC_LISTA_RACUNA.Text = "SPECIFIČNA LISTA RAČUNA"
        Me.UltraButton_SPEC_LISTA_RACUNA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_KNJIGA_POPISA
        '
        Me.UltraButton_KNJIGA_POPISA.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KNJIGA_POPISA.Appearance = Appearance19
        Me.UltraButton_KNJIGA_POPISA.Location = New System.Drawing.Point(12, 246)
        Me.UltraButton_KNJIGA_POPISA.Name = "UltraButton_KNJIGA_POPISA"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_KNJIGA_POPISA.PressedAppearance = Appearance20
        Me.UltraButton_KNJIGA_POPISA.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_KNJIGA_POPISA.TabIndex = 4
        Me.UltraButton_KNJIGA_POPISA.Text = "KNJIGA POPISA"
        Me.UltraButton_KNJIGA_POPISA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_RUC
        '
        Me.UltraButton_RUC.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_RUC.Appearance = Appearance21
        Me.UltraButton_RUC.Location = New System.Drawing.Point(12, 150)
        Me.UltraButton_RUC.Name = "UltraButton_RUC"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_RUC.PressedAppearance = Appearance22
        Me.UltraButton_RUC.Size = New System.Drawing.Size(220, 48)
        Me.UltraButton_RUC.TabIndex = 3
        Me.UltraButton_RUC.Text = "RUC"
        Me.UltraButton_RUC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(762, 2)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(148, 14)
        Me.lbl_Stat_1.TabIndex = 45
        Me.lbl_Stat_1.Text = "Profitni centar:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(763, 67)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(148, 14)
        Me.lbl_Stat_3.TabIndex = 46
        Me.lbl_Stat_3.Text = "Def.folder:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(763, 99)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(148, 14)
        Me.lbl_Stat_4.TabIndex = 47
        Me.lbl_Stat_4.Text = "Backup BAT:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_profitni_centar
        '
        Me.lbl_profitni_centar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_profitni_centar.AutoEllipsis = True
        Me.lbl_profitni_centar.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_profitni_centar.Location = New System.Drawing.Point(762, 17)
        Me.lbl_profitni_centar.Name = "lbl_profitni_centar"
        Me.lbl_profitni_centar.Size = New System.Drawing.Size(235, 16)
        Me.lbl_profitni_centar.TabIndex = 48
        Me.lbl_profitni_centar.Text = "xText goes here if few lines"
        Me.lbl_profitni_centar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_def_folder
        '
        Me.lbl_def_folder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_def_folder.AutoEllipsis = True
        Me.lbl_def_folder.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_def_folder.Location = New System.Drawing.Point(763, 82)
        Me.lbl_def_folder.Name = "lbl_def_folder"
        Me.lbl_def_folder.Size = New System.Drawing.Size(235, 16)
        Me.lbl_def_folder.TabIndex = 49
        Me.lbl_def_folder.Text = "xText goes here if few lines"
        Me.lbl_def_folder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_backup_bat
        '
        Me.lbl_backup_bat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_backup_bat.AutoEllipsis = True
        Me.lbl_backup_bat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_backup_bat.Location = New System.Drawing.Point(763, 114)
        Me.lbl_backup_bat.Name = "lbl_backup_bat"
        Me.lbl_backup_bat.Size = New System.Drawing.Size(235, 16)
        Me.lbl_backup_bat.TabIndex = 50
        Me.lbl_backup_bat.Text = "xText goes here if few lines"
        Me.lbl_backup_bat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_nap_uredaj
        '
        Me.lbl_nap_uredaj.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_nap_uredaj.AutoEllipsis = True
        Me.lbl_nap_uredaj.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nap_uredaj.Location = New System.Drawing.Point(762, 50)
        Me.lbl_nap_uredaj.Name = "lbl_nap_uredaj"
        Me.lbl_nap_uredaj.Size = New System.Drawing.Size(235, 16)
        Me.lbl_nap_uredaj.TabIndex = 52
        Me.lbl_nap_uredaj.Text = "xText goes here if few lines"
        Me.lbl_nap_uredaj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Stat_2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(762, 35)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(148, 14)
        Me.lbl_Stat_2.TabIndex = 51
        Me.lbl_Stat_2.Text = "Naplatni uređaj:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Custom_CALVATEC_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.lbl_nap_uredaj)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.lbl_backup_bat)
        Me.Controls.Add(Me.lbl_def_folder)
        Me.Controls.Add(Me.lbl_profitni_centar)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.panel_buttons)
        Me.Controls.Add(Me.picbox_main)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Custom_CALVATEC_Main"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CALVATEC FUNKCIJE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picbox_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_Create_CSV As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picbox_main As System.Windows.Forms.PictureBox
    Friend WithEvents UltraButton_Primke_Lista As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_ListaRacuna_GrupaArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_StavkeRacuna_GrupaArtikala As Infragistics.Win.Misc.UltraButton
    Friend WithEvents panel_buttons As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_RUC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_PROMET_PO_PLACANJIMA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_SPEC_LISTA_RACUNA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_KNJIGA_POPISA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Prijenos_CSV As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_PRODAJA_PO_SATIMA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_profitni_centar As System.Windows.Forms.Label
    Friend WithEvents lbl_def_folder As System.Windows.Forms.Label
    Friend WithEvents lbl_backup_bat As System.Windows.Forms.Label
    Friend WithEvents lbl_nap_uredaj As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_2 As System.Windows.Forms.Label
End Class
