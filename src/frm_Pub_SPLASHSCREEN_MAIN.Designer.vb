<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pub_SPLASHSCREEN_MAIN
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
        Me.components = New System.ComponentModel.Container()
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
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pub_SPLASHSCREEN_MAIN))
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_Provjera_Nadogradnje = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Provjera_AutoTasks = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_18 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_19 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Test_veze_fiskalizacija = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Provjera_nefisk_racuna = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_14 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Ucitavanje_master_modula = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_inic_certifikata = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_inic_specificnih_postavki = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_inic_grafičkog_sucelja = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_zapis_početka_rada = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_inic_baze_podataka = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_test_baze_podataka = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_ucit_knjig_liste = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_provjera_BluePOS_Lic = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_inic_objekata = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_inic_racunala = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_inic_resursa = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_17 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_16 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_13 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_12 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_10 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_9 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_8 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_7 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_6 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_5 = New Infragistics.Win.Misc.UltraLabel()
        Me.Timer_START = New System.Windows.Forms.Timer(Me.components)
        Me.ultra_panel_back = New Infragistics.Win.Misc.UltraPanel()
        Me.ultra_panel_bottom = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_bottom_1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_bottom_version = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_bottom_2 = New Infragistics.Win.Misc.UltraLabel()
        Me.ultrapanel_center = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_main = New Infragistics.Win.Misc.UltraLabel()
        Me.ultra_panel_back.ClientArea.SuspendLayout()
        Me.ultra_panel_back.SuspendLayout()
        Me.ultra_panel_bottom.ClientArea.SuspendLayout()
        Me.ultra_panel_bottom.SuspendLayout()
        Me.ultrapanel_center.ClientArea.SuspendLayout()
        Me.ultrapanel_center.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Provjera_Nadogradnje
        '
        Appearance1.BackColor = System.Drawing.Color.Black
        Appearance1.TextVAlignAsString = "Middle"
        Me.lbl_Provjera_Nadogradnje.Appearance = Appearance1
        Me.lbl_Provjera_Nadogradnje.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Provjera_Nadogradnje.Location = New System.Drawing.Point(270, 125)
        Me.lbl_Provjera_Nadogradnje.Name = "lbl_Provjera_Nadogradnje"
        Me.lbl_Provjera_Nadogradnje.Size = New System.Drawing.Size(110, 18)
        Me.lbl_Provjera_Nadogradnje.TabIndex = 8
        Me.lbl_Provjera_Nadogradnje.Text = "x ZAVRSENO"
        '
        'lbl_Provjera_AutoTasks
        '
        Appearance2.BackColor = System.Drawing.Color.Black
        Appearance2.TextVAlignAsString = "Middle"
        Me.lbl_Provjera_AutoTasks.Appearance = Appearance2
        Me.lbl_Provjera_AutoTasks.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Provjera_AutoTasks.Location = New System.Drawing.Point(270, 258)
        Me.lbl_Provjera_AutoTasks.Name = "lbl_Provjera_AutoTasks"
        Me.lbl_Provjera_AutoTasks.Size = New System.Drawing.Size(110, 18)
        Me.lbl_Provjera_AutoTasks.TabIndex = 22
        Me.lbl_Provjera_AutoTasks.Text = "x ZAVRSENO"
        '
        'lbl_stat_18
        '
        Appearance3.BackColor = System.Drawing.Color.Black
        Appearance3.TextVAlignAsString = "Middle"
        Me.lbl_stat_18.Appearance = Appearance3
        Me.lbl_stat_18.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_18.Location = New System.Drawing.Point(59, 258)
        Me.lbl_stat_18.Name = "lbl_stat_18"
        Me.lbl_stat_18.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_18.TabIndex = 21
        Me.lbl_stat_18.Text = "x Provjera auto. zadataka:"
        '
        'lbl_stat_19
        '
        Appearance4.BackColor = System.Drawing.Color.Black
        Appearance4.TextVAlignAsString = "Middle"
        Me.lbl_stat_19.Appearance = Appearance4
        Me.lbl_stat_19.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_19.Location = New System.Drawing.Point(59, 125)
        Me.lbl_stat_19.Name = "lbl_stat_19"
        Me.lbl_stat_19.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_19.TabIndex = 7
        Me.lbl_stat_19.Text = "x Provjera nadogradnje:"
        '
        'lbl_Test_veze_fiskalizacija
        '
        Appearance5.BackColor = System.Drawing.Color.Black
        Appearance5.TextVAlignAsString = "Middle"
        Me.lbl_Test_veze_fiskalizacija.Appearance = Appearance5
        Me.lbl_Test_veze_fiskalizacija.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Test_veze_fiskalizacija.Location = New System.Drawing.Point(270, 334)
        Me.lbl_Test_veze_fiskalizacija.Name = "lbl_Test_veze_fiskalizacija"
        Me.lbl_Test_veze_fiskalizacija.Size = New System.Drawing.Size(110, 18)
        Me.lbl_Test_veze_fiskalizacija.TabIndex = 30
        Me.lbl_Test_veze_fiskalizacija.Text = "x ZAVRSENO"
        '
        'lbl_Provjera_nefisk_racuna
        '
        Appearance6.BackColor = System.Drawing.Color.Black
        Appearance6.TextVAlignAsString = "Middle"
        Me.lbl_Provjera_nefisk_racuna.Appearance = Appearance6
        Me.lbl_Provjera_nefisk_racuna.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Provjera_nefisk_racuna.Location = New System.Drawing.Point(270, 353)
        Me.lbl_Provjera_nefisk_racuna.Name = "lbl_Provjera_nefisk_racuna"
        Me.lbl_Provjera_nefisk_racuna.Size = New System.Drawing.Size(110, 18)
        Me.lbl_Provjera_nefisk_racuna.TabIndex = 32
        Me.lbl_Provjera_nefisk_racuna.Text = "x ZAVRSENO"
        '
        'lbl_stat_14
        '
        Appearance7.BackColor = System.Drawing.Color.Black
        Appearance7.TextVAlignAsString = "Middle"
        Me.lbl_stat_14.Appearance = Appearance7
        Me.lbl_stat_14.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_14.Location = New System.Drawing.Point(59, 106)
        Me.lbl_stat_14.Name = "lbl_stat_14"
        Me.lbl_stat_14.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_14.TabIndex = 5
        Me.lbl_stat_14.Text = "x Provjera internet veze:"
        '
        'lbl_Ucitavanje_master_modula
        '
        Appearance8.BackColor = System.Drawing.Color.Black
        Appearance8.TextVAlignAsString = "Middle"
        Me.lbl_Ucitavanje_master_modula.Appearance = Appearance8
        Me.lbl_Ucitavanje_master_modula.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_Ucitavanje_master_modula.Location = New System.Drawing.Point(270, 106)
        Me.lbl_Ucitavanje_master_modula.Name = "lbl_Ucitavanje_master_modula"
        Me.lbl_Ucitavanje_master_modula.Size = New System.Drawing.Size(110, 18)
        Me.lbl_Ucitavanje_master_modula.TabIndex = 6
        Me.lbl_Ucitavanje_master_modula.Text = "x ZAVRSENO"
        '
        'lbl_inic_certifikata
        '
        Appearance9.BackColor = System.Drawing.Color.Black
        Appearance9.TextVAlignAsString = "Middle"
        Me.lbl_inic_certifikata.Appearance = Appearance9
        Me.lbl_inic_certifikata.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_inic_certifikata.Location = New System.Drawing.Point(270, 277)
        Me.lbl_inic_certifikata.Name = "lbl_inic_certifikata"
        Me.lbl_inic_certifikata.Size = New System.Drawing.Size(110, 18)
        Me.lbl_inic_certifikata.TabIndex = 24
        Me.lbl_inic_certifikata.Text = "x ZAVRSENO"
        '
        'lbl_inic_specificnih_postavki
        '
        Appearance10.BackColor = System.Drawing.Color.Black
        Appearance10.TextVAlignAsString = "Middle"
        Me.lbl_inic_specificnih_postavki.Appearance = Appearance10
        Me.lbl_inic_specificnih_postavki.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_inic_specificnih_postavki.Location = New System.Drawing.Point(270, 296)
        Me.lbl_inic_specificnih_postavki.Name = "lbl_inic_specificnih_postavki"
        Me.lbl_inic_specificnih_postavki.Size = New System.Drawing.Size(110, 18)
        Me.lbl_inic_specificnih_postavki.TabIndex = 26
        Me.lbl_inic_specificnih_postavki.Text = "x ZAVRSENO"
        '
        'lbl_inic_grafičkog_sucelja
        '
        Appearance11.BackColor = System.Drawing.Color.Black
        Appearance11.TextVAlignAsString = "Middle"
        Me.lbl_inic_grafičkog_sucelja.Appearance = Appearance11
        Me.lbl_inic_grafičkog_sucelja.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_inic_grafičkog_sucelja.Location = New System.Drawing.Point(270, 315)
        Me.lbl_inic_grafičkog_sucelja.Name = "lbl_inic_grafičkog_sucelja"
        Me.lbl_inic_grafičkog_sucelja.Size = New System.Drawing.Size(110, 18)
        Me.lbl_inic_grafičkog_sucelja.TabIndex = 28
        Me.lbl_inic_grafičkog_sucelja.Text = "x ZAVRSENO"
        '
        'lbl_zapis_početka_rada
        '
        Appearance12.BackColor = System.Drawing.Color.Black
        Appearance12.TextVAlignAsString = "Middle"
        Me.lbl_zapis_početka_rada.Appearance = Appearance12
        Me.lbl_zapis_početka_rada.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_zapis_početka_rada.Location = New System.Drawing.Point(270, 239)
        Me.lbl_zapis_početka_rada.Name = "lbl_zapis_početka_rada"
        Me.lbl_zapis_početka_rada.Size = New System.Drawing.Size(110, 18)
        Me.lbl_zapis_početka_rada.TabIndex = 20
        Me.lbl_zapis_početka_rada.Text = "x ZAVRSENO"
        '
        'lbl_inic_baze_podataka
        '
        Appearance13.BackColor = System.Drawing.Color.Black
        Appearance13.TextVAlignAsString = "Middle"
        Me.lbl_inic_baze_podataka.Appearance = Appearance13
        Me.lbl_inic_baze_podataka.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_inic_baze_podataka.Location = New System.Drawing.Point(270, 220)
        Me.lbl_inic_baze_podataka.Name = "lbl_inic_baze_podataka"
        Me.lbl_inic_baze_podataka.Size = New System.Drawing.Size(110, 18)
        Me.lbl_inic_baze_podataka.TabIndex = 18
        Me.lbl_inic_baze_podataka.Text = "x U TIJEKU"
        '
        'lbl_test_baze_podataka
        '
        Appearance14.BackColor = System.Drawing.Color.Black
        Appearance14.TextVAlignAsString = "Middle"
        Me.lbl_test_baze_podataka.Appearance = Appearance14
        Me.lbl_test_baze_podataka.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_test_baze_podataka.Location = New System.Drawing.Point(270, 163)
        Me.lbl_test_baze_podataka.Name = "lbl_test_baze_podataka"
        Me.lbl_test_baze_podataka.Size = New System.Drawing.Size(110, 18)
        Me.lbl_test_baze_podataka.TabIndex = 12
        Me.lbl_test_baze_podataka.Text = "x ZAVRSENO"
        '
        'lbl_ucit_knjig_liste
        '
        Appearance15.BackColor = System.Drawing.Color.Black
        Appearance15.TextVAlignAsString = "Middle"
        Me.lbl_ucit_knjig_liste.Appearance = Appearance15
        Me.lbl_ucit_knjig_liste.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_ucit_knjig_liste.Location = New System.Drawing.Point(270, 144)
        Me.lbl_ucit_knjig_liste.Name = "lbl_ucit_knjig_liste"
        Me.lbl_ucit_knjig_liste.Size = New System.Drawing.Size(110, 18)
        Me.lbl_ucit_knjig_liste.TabIndex = 10
        Me.lbl_ucit_knjig_liste.Text = "x ZAVRSENO"
        '
        'lbl_provjera_BluePOS_Lic
        '
        Appearance16.BackColor = System.Drawing.Color.Black
        Appearance16.TextVAlignAsString = "Middle"
        Me.lbl_provjera_BluePOS_Lic.Appearance = Appearance16
        Me.lbl_provjera_BluePOS_Lic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_provjera_BluePOS_Lic.Location = New System.Drawing.Point(270, 182)
        Me.lbl_provjera_BluePOS_Lic.Name = "lbl_provjera_BluePOS_Lic"
        Me.lbl_provjera_BluePOS_Lic.Size = New System.Drawing.Size(110, 18)
        Me.lbl_provjera_BluePOS_Lic.TabIndex = 14
        Me.lbl_provjera_BluePOS_Lic.Text = "x ZAVRSENO"
        '
        'lbl_inic_objekata
        '
        Appearance17.BackColor = System.Drawing.Color.Black
        Appearance17.TextVAlignAsString = "Middle"
        Me.lbl_inic_objekata.Appearance = Appearance17
        Me.lbl_inic_objekata.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_inic_objekata.Location = New System.Drawing.Point(270, 201)
        Me.lbl_inic_objekata.Name = "lbl_inic_objekata"
        Me.lbl_inic_objekata.Size = New System.Drawing.Size(110, 18)
        Me.lbl_inic_objekata.TabIndex = 16
        Me.lbl_inic_objekata.Text = "x ZAVRSENO"
        '
        'lbl_inic_racunala
        '
        Appearance18.BackColor = System.Drawing.Color.Black
        Appearance18.TextVAlignAsString = "Middle"
        Me.lbl_inic_racunala.Appearance = Appearance18
        Me.lbl_inic_racunala.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_inic_racunala.Location = New System.Drawing.Point(270, 87)
        Me.lbl_inic_racunala.Name = "lbl_inic_racunala"
        Me.lbl_inic_racunala.Size = New System.Drawing.Size(110, 18)
        Me.lbl_inic_racunala.TabIndex = 4
        Me.lbl_inic_racunala.Text = "x ZAVRSENO"
        '
        'lbl_inic_resursa
        '
        Appearance19.BackColor = System.Drawing.Color.Black
        Appearance19.TextVAlignAsString = "Middle"
        Me.lbl_inic_resursa.Appearance = Appearance19
        Me.lbl_inic_resursa.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_inic_resursa.Location = New System.Drawing.Point(270, 68)
        Me.lbl_inic_resursa.Name = "lbl_inic_resursa"
        Me.lbl_inic_resursa.Size = New System.Drawing.Size(110, 18)
        Me.lbl_inic_resursa.TabIndex = 2
        Me.lbl_inic_resursa.Text = "x U TIJEKU"
        '
        'lbl_stat_17
        '
        Appearance20.BackColor = System.Drawing.Color.Black
        Appearance20.TextVAlignAsString = "Middle"
        Me.lbl_stat_17.Appearance = Appearance20
        Me.lbl_stat_17.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_17.Location = New System.Drawing.Point(59, 353)
        Me.lbl_stat_17.Name = "lbl_stat_17"
        Me.lbl_stat_17.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_17.TabIndex = 31
        Me.lbl_stat_17.Text = "x Provjera nefiskal. računa:"
        '
        'lbl_stat_16
        '
        Appearance21.BackColor = System.Drawing.Color.Black
        Appearance21.TextVAlignAsString = "Middle"
        Me.lbl_stat_16.Appearance = Appearance21
        Me.lbl_stat_16.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_16.Location = New System.Drawing.Point(59, 334)
        Me.lbl_stat_16.Name = "lbl_stat_16"
        Me.lbl_stat_16.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_16.TabIndex = 29
        Me.lbl_stat_16.Text = "x Test veze na fiskalizaciju:"
        '
        'lbl_stat_13
        '
        Appearance22.BackColor = System.Drawing.Color.Black
        Appearance22.TextVAlignAsString = "Middle"
        Me.lbl_stat_13.Appearance = Appearance22
        Me.lbl_stat_13.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_13.Location = New System.Drawing.Point(59, 315)
        Me.lbl_stat_13.Name = "lbl_stat_13"
        Me.lbl_stat_13.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_13.TabIndex = 27
        Me.lbl_stat_13.Text = "x Inicijalizacija grafičkog sučelja:"
        '
        'lbl_stat_12
        '
        Appearance23.BackColor = System.Drawing.Color.Black
        Appearance23.TextVAlignAsString = "Middle"
        Me.lbl_stat_12.Appearance = Appearance23
        Me.lbl_stat_12.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_12.Location = New System.Drawing.Point(59, 296)
        Me.lbl_stat_12.Name = "lbl_stat_12"
        Me.lbl_stat_12.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_12.TabIndex = 25
        Me.lbl_stat_12.Text = "x Inicijalizacija spec. postavki:"
        '
        'lbl_stat_10
        '
        Appearance24.BackColor = System.Drawing.Color.Black
        Appearance24.TextVAlignAsString = "Middle"
        Me.lbl_stat_10.Appearance = Appearance24
        Me.lbl_stat_10.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_10.Location = New System.Drawing.Point(59, 277)
        Me.lbl_stat_10.Name = "lbl_stat_10"
        Me.lbl_stat_10.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_10.TabIndex = 23
        Me.lbl_stat_10.Text = "x Inicijalizacija certifikata:"
        '
        'lbl_stat_9
        '
        Appearance25.BackColor = System.Drawing.Color.Black
        Appearance25.TextVAlignAsString = "Middle"
        Me.lbl_stat_9.Appearance = Appearance25
        Me.lbl_stat_9.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_9.Location = New System.Drawing.Point(59, 239)
        Me.lbl_stat_9.Name = "lbl_stat_9"
        Me.lbl_stat_9.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_9.TabIndex = 19
        Me.lbl_stat_9.Text = "x Zapisivanje početka rada:"
        '
        'lbl_stat_1
        '
        Appearance26.BackColor = System.Drawing.Color.Black
        Appearance26.TextVAlignAsString = "Middle"
        Me.lbl_stat_1.Appearance = Appearance26
        Me.lbl_stat_1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_1.Location = New System.Drawing.Point(59, 68)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_1.TabIndex = 1
        Me.lbl_stat_1.Text = "x Inicijalizacija resursa:"
        '
        'lbl_stat_8
        '
        Appearance27.BackColor = System.Drawing.Color.Black
        Appearance27.TextVAlignAsString = "Middle"
        Me.lbl_stat_8.Appearance = Appearance27
        Me.lbl_stat_8.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_8.Location = New System.Drawing.Point(59, 220)
        Me.lbl_stat_8.Name = "lbl_stat_8"
        Me.lbl_stat_8.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_8.TabIndex = 17
        Me.lbl_stat_8.Text = "x Inicijalizacija baze podataka:"
        '
        'lbl_stat_2
        '
        Appearance28.BackColor = System.Drawing.Color.Black
        Appearance28.TextVAlignAsString = "Middle"
        Me.lbl_stat_2.Appearance = Appearance28
        Me.lbl_stat_2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_2.Location = New System.Drawing.Point(59, 87)
        Me.lbl_stat_2.Name = "lbl_stat_2"
        Me.lbl_stat_2.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_2.TabIndex = 3
        Me.lbl_stat_2.Text = "x Identifikacija računala:"
        '
        'lbl_stat_7
        '
        Appearance29.BackColor = System.Drawing.Color.Black
        Appearance29.TextVAlignAsString = "Middle"
        Me.lbl_stat_7.Appearance = Appearance29
        Me.lbl_stat_7.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_7.Location = New System.Drawing.Point(59, 201)
        Me.lbl_stat_7.Name = "lbl_stat_7"
        Me.lbl_stat_7.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_7.TabIndex = 15
        Me.lbl_stat_7.Text = "x Inicijalizacija objekata:"
        '
        'lbl_stat_3
        '
        Appearance30.BackColor = System.Drawing.Color.Black
        Appearance30.TextVAlignAsString = "Middle"
        Me.lbl_stat_3.Appearance = Appearance30
        Me.lbl_stat_3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_3.Location = New System.Drawing.Point(59, 163)
        Me.lbl_stat_3.Name = "lbl_stat_3"
        Me.lbl_stat_3.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_3.TabIndex = 11
        Me.lbl_stat_3.Text = "x Testiranje baze podataka:"
        '
        'lbl_stat_6
        '
        Appearance31.BackColor = System.Drawing.Color.Black
        Appearance31.TextVAlignAsString = "Middle"
        Me.lbl_stat_6.Appearance = Appearance31
        Me.lbl_stat_6.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_6.Location = New System.Drawing.Point(59, 182)
        Me.lbl_stat_6.Name = "lbl_stat_6"
        Me.lbl_stat_6.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_6.TabIndex = 13
        Me.lbl_stat_6.Text = "x Provjera Blue POS Licence:"
        '
        'lbl_stat_5
        '
        Appearance32.BackColor = System.Drawing.Color.Black
        Appearance32.TextVAlignAsString = "Middle"
        Me.lbl_stat_5.Appearance = Appearance32
        Me.lbl_stat_5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.lbl_stat_5.Location = New System.Drawing.Point(59, 144)
        Me.lbl_stat_5.Name = "lbl_stat_5"
        Me.lbl_stat_5.Size = New System.Drawing.Size(210, 18)
        Me.lbl_stat_5.TabIndex = 9
        Me.lbl_stat_5.Text = "x Učitavanje knjigovod. liste:"
        '
        'Timer_START
        '
        '
        'ultra_panel_back
        '
        Appearance33.BackColor = System.Drawing.Color.Black
        Appearance33.ImageBackground = CType(resources.GetObject("Appearance9.ImageBackground"), System.Drawing.Image)
        Me.ultra_panel_back.Appearance = Appearance33
        '
        'ultra_panel_back.ClientArea
        '
        Me.ultra_panel_back.ClientArea.Controls.Add(Me.ultra_panel_bottom)
        Me.ultra_panel_back.ClientArea.Controls.Add(Me.ultrapanel_center)
        Me.ultra_panel_back.Location = New System.Drawing.Point(12, 6)
        Me.ultra_panel_back.Name = "ultra_panel_back"
        Me.ultra_panel_back.Size = New System.Drawing.Size(796, 484)
        Me.ultra_panel_back.TabIndex = 0
        '
        'ultra_panel_bottom
        '
        Me.ultra_panel_bottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance34.BackColor = System.Drawing.Color.LightGray
        Me.ultra_panel_bottom.Appearance = Appearance34
        '
        'ultra_panel_bottom.ClientArea
        '
        Me.ultra_panel_bottom.ClientArea.Controls.Add(Me.lbl_bottom_1)
        Me.ultra_panel_bottom.ClientArea.Controls.Add(Me.lbl_bottom_version)
        Me.ultra_panel_bottom.ClientArea.Controls.Add(Me.lbl_bottom_2)
        Me.ultra_panel_bottom.Location = New System.Drawing.Point(0, 439)
        Me.ultra_panel_bottom.Name = "ultra_panel_bottom"
        Me.ultra_panel_bottom.Size = New System.Drawing.Size(796, 45)
        Me.ultra_panel_bottom.TabIndex = 1
        '
        'lbl_bottom_1
        '
        Appearance35.BackColor = System.Drawing.Color.Black
        Appearance35.ForeColor = System.Drawing.Color.Gold
        Appearance35.TextVAlignAsString = "Middle"
        Me.lbl_bottom_1.Appearance = Appearance35
        Me.lbl_bottom_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_bottom_1.Location = New System.Drawing.Point(12, 9)
        Me.lbl_bottom_1.Name = "lbl_bottom_1"
        Me.lbl_bottom_1.Size = New System.Drawing.Size(165, 27)
        Me.lbl_bottom_1.TabIndex = 0
        Me.lbl_bottom_1.Text = "x Dorlavio d.o.o."
        '
        'lbl_bottom_version
        '
        Appearance36.BackColor = System.Drawing.Color.Black
        Appearance36.ForeColor = System.Drawing.Color.Gold
        Appearance36.TextVAlignAsString = "Middle"
        Me.lbl_bottom_version.Appearance = Appearance36
        Me.lbl_bottom_version.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_bottom_version.Location = New System.Drawing.Point(180, 9)
        Me.lbl_bottom_version.Name = "lbl_bottom_version"
        Me.lbl_bottom_version.Size = New System.Drawing.Size(191, 27)
        Me.lbl_bottom_version.TabIndex = 1
        Me.lbl_bottom_version.Text = "x V 12.12.12"
        '
        'lbl_bottom_2
        '
        Me.lbl_bottom_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.Black
        Appearance37.ForeColor = System.Drawing.Color.Gold
        Appearance37.TextHAlignAsString = "Right"
        Appearance37.TextVAlignAsString = "Middle"
        Me.lbl_bottom_2.Appearance = Appearance37
        Me.lbl_bottom_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_bottom_2.Location = New System.Drawing.Point(477, 9)
        Me.lbl_bottom_2.Name = "lbl_bottom_2"
        Me.lbl_bottom_2.Size = New System.Drawing.Size(306, 27)
        Me.lbl_bottom_2.TabIndex = 2
        Me.lbl_bottom_2.Text = "x w. w. w .    p o s - s h o p . e x a m p l e"
        '
        'ultrapanel_center
        '
        Appearance38.BackColor = System.Drawing.Color.LightGray
        Me.ultrapanel_center.Appearance = Appearance38
        '
        'ultrapanel_center.ClientArea
        '
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_Provjera_AutoTasks)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_Provjera_Nadogradnje)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_18)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_main)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_Test_veze_fiskalizacija)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_1)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_Provjera_nefisk_racuna)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_5)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_inic_certifikata)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_19)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_inic_specificnih_postavki)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_6)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_inic_grafičkog_sucelja)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_3)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_zapis_početka_rada)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_7)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_inic_baze_podataka)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_14)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_17)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_2)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_16)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_Ucitavanje_master_modula)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_13)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_inic_resursa)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_12)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_inic_racunala)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_10)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_inic_objekata)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_9)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_provjera_BluePOS_Lic)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_stat_8)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_ucit_knjig_liste)
        Me.ultrapanel_center.ClientArea.Controls.Add(Me.lbl_test_baze_podataka)
        Me.ultrapanel_center.Location = New System.Drawing.Point(211, 9)
        Me.ultrapanel_center.Name = "ultrapanel_center"
        Me.ultrapanel_center.Size = New System.Drawing.Size(435, 394)
        Me.ultrapanel_center.TabIndex = 0
        '
        'lbl_main
        '
        Appearance39.BackColor = System.Drawing.Color.Black
        Appearance39.ForeColor = System.Drawing.Color.Gold
        Appearance39.TextHAlignAsString = "Center"
        Appearance39.TextVAlignAsString = "Middle"
        Me.lbl_main.Appearance = Appearance39
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.Location = New System.Drawing.Point(27, 5)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(377, 62)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "X UCITAVANJE BLUE POS PROGRAMA U TIJEKU, PRICEKAJTE ..."
        '
        'frm_Pub_SPLASHSCREEN_MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(820, 498)
        Me.Controls.Add(Me.ultra_panel_back)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pub_SPLASHSCREEN_MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pub_SPLASHSCREEN_MAIN"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ultra_panel_back.ClientArea.ResumeLayout(False)
        Me.ultra_panel_back.ResumeLayout(False)
        Me.ultra_panel_bottom.ClientArea.ResumeLayout(False)
        Me.ultra_panel_bottom.ResumeLayout(False)
        Me.ultrapanel_center.ClientArea.ResumeLayout(False)
        Me.ultrapanel_center.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Test_veze_fiskalizacija As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_Provjera_nefisk_racuna As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_inic_certifikata As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_inic_specificnih_postavki As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_inic_grafičkog_sucelja As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_Ucitavanje_master_modula As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_zapis_početka_rada As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_inic_baze_podataka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_test_baze_podataka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_ucit_knjig_liste As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_provjera_BluePOS_Lic As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_inic_objekata As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_inic_racunala As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_inic_resursa As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_17 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_16 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_14 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_13 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents Timer_START As System.Windows.Forms.Timer
    Friend WithEvents lbl_Provjera_AutoTasks As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_18 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_Provjera_Nadogradnje As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_19 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ultra_panel_back As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents ultra_panel_bottom As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl_bottom_1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_bottom_version As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_bottom_2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ultrapanel_center As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl_main As Infragistics.Win.Misc.UltraLabel
End Class
