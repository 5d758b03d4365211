<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_LOGIN
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.ultra_panel_back = New Infragistics.Win.Misc.UltraPanel()
        Me.panel_top = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_ObjektType = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_ObjektName = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_date = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_Time = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_fiskalizacija_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_certifikat_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nap_posl_prostor_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nap_uredaj_settings = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_stat_pdv = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_u_sustavu_pdv = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_racuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_napojnice_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_nefiskal_eracuni_info = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_licence_expire = New Infragistics.Win.Misc.UltraLabel()
        Me.panel_login = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_prijava = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_lozinka = New Infragistics.Win.Misc.UltraLabel()
        Me.TextBox_password = New System.Windows.Forms.TextBox()
        Me.panel_keypad = New System.Windows.Forms.Panel()
        Me.btn_key_1 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_2 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_3 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_4 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_5 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_6 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_7 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_8 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_9 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_C = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_0 = New Infragistics.Win.Misc.UltraButton()
        Me.btn_key_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_popust = New Infragistics.Win.Misc.UltraLabel()
        Me.lbl_dugovanje = New Infragistics.Win.Misc.UltraLabel()
        Me.panel_bottom = New Infragistics.Win.Misc.UltraPanel()
        Me.lbl_F_options = New Infragistics.Win.Misc.UltraLabel()
        Me.ultra_panel_back.ClientArea.SuspendLayout()
        Me.ultra_panel_back.SuspendLayout()
        Me.panel_top.ClientArea.SuspendLayout()
        Me.panel_top.SuspendLayout()
        Me.panel_login.ClientArea.SuspendLayout()
        Me.panel_login.SuspendLayout()
        Me.panel_bottom.ClientArea.SuspendLayout()
        Me.panel_bottom.SuspendLayout()
        Me.panel_keypad.SuspendLayout()
        Me.SuspendLayout()
        '
        'ultra_panel_back
        '
        Me.ultra_panel_back.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'ultra_panel_back.ClientArea
        '
        Me.ultra_panel_back.ClientArea.Controls.Add(Me.panel_top)
        Me.ultra_panel_back.ClientArea.Controls.Add(Me.panel_login)
        Me.ultra_panel_back.ClientArea.Controls.Add(Me.panel_bottom)
        Me.ultra_panel_back.Location = New System.Drawing.Point(0, 0)
        Me.ultra_panel_back.Name = "ultra_panel_back"
        Me.ultra_panel_back.Size = New System.Drawing.Size(1024, 742)
        Me.ultra_panel_back.TabIndex = 1
        '
        'panel_top
        '
        Me.panel_top.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'panel_top.ClientArea
        '
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_ObjektType)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_ObjektName)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_date)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_Time)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_fiskalizacija_settings)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_certifikat_settings)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_nap_posl_prostor_settings)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_nap_uredaj_settings)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_stat_pdv)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_u_sustavu_pdv)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_nefiskal_racuni_info)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_nefiskal_napojnice_info)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_nefiskal_eracuni_info)
        Me.panel_top.ClientArea.Controls.Add(Me.lbl_licence_expire)
        Me.panel_top.Location = New System.Drawing.Point(0, 0)
        Me.panel_top.Name = "panel_top"
        Me.panel_top.Size = New System.Drawing.Size(1024, 130)
        Me.panel_top.TabIndex = 2
        '
        'lbl_ObjektType
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance1.TextVAlignAsString = "Middle"
        Me.lbl_ObjektType.Appearance = Appearance1
        Me.lbl_ObjektType.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lbl_ObjektType.Location = New System.Drawing.Point(10, 4)
        Me.lbl_ObjektType.Name = "lbl_ObjektType"
        Me.lbl_ObjektType.Size = New System.Drawing.Size(600, 30)
        Me.lbl_ObjektType.TabIndex = 3
        Me.lbl_ObjektType.Text = "Vrsta objekta"
        '
        'lbl_ObjektName
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.ForeColor = System.Drawing.Color.White
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance2.TextVAlignAsString = "Middle"
        Me.lbl_ObjektName.Appearance = Appearance2
        Me.lbl_ObjektName.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_ObjektName.Location = New System.Drawing.Point(10, 34)
        Me.lbl_ObjektName.Name = "lbl_ObjektName"
        Me.lbl_ObjektName.Size = New System.Drawing.Size(600, 30)
        Me.lbl_ObjektName.TabIndex = 4
        Me.lbl_ObjektName.Text = "Naziv objekta"
        '
        'lbl_date
        '
        Me.lbl_date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.TextHAlignAsString = "Right"
        Appearance3.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance3.TextVAlignAsString = "Middle"
        Me.lbl_date.Appearance = Appearance3
        Me.lbl_date.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_date.Location = New System.Drawing.Point(782, 3)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(232, 30)
        Me.lbl_date.TabIndex = 5
        Me.lbl_date.Text = "01.01.2000"
        '
        'lbl_Time
        '
        Me.lbl_Time.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.ForeColor = System.Drawing.Color.White
        Appearance4.TextHAlignAsString = "Right"
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance4.TextVAlignAsString = "Middle"
        Me.lbl_Time.Appearance = Appearance4
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Time.Location = New System.Drawing.Point(782, 34)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(232, 30)
        Me.lbl_Time.TabIndex = 6
        Me.lbl_Time.Text = "00:00:00"
        '
        'lbl_fiskalizacija_settings
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.TextHAlignAsString = "Left"
        Appearance5.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance5.TextVAlignAsString = "Middle"
        Me.lbl_fiskalizacija_settings.Appearance = Appearance5
        Me.lbl_fiskalizacija_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_fiskalizacija_settings.Location = New System.Drawing.Point(10, 68)
        Me.lbl_fiskalizacija_settings.Name = "lbl_fiskalizacija_settings"
        Me.lbl_fiskalizacija_settings.Size = New System.Drawing.Size(250, 18)
        Me.lbl_fiskalizacija_settings.TabIndex = 7
        Me.lbl_fiskalizacija_settings.Text = "Fiskalizacija:"
        '
        'lbl_certifikat_settings
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.TextHAlignAsString = "Left"
        Appearance6.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance6.TextVAlignAsString = "Middle"
        Me.lbl_certifikat_settings.Appearance = Appearance6
        Me.lbl_certifikat_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_certifikat_settings.Location = New System.Drawing.Point(270, 68)
        Me.lbl_certifikat_settings.Name = "lbl_certifikat_settings"
        Me.lbl_certifikat_settings.Size = New System.Drawing.Size(250, 18)
        Me.lbl_certifikat_settings.TabIndex = 8
        Me.lbl_certifikat_settings.Text = "Certifikat:"
        '
        'lbl_nap_posl_prostor_settings
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.TextHAlignAsString = "Left"
        Appearance7.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance7.TextVAlignAsString = "Middle"
        Me.lbl_nap_posl_prostor_settings.Appearance = Appearance7
        Me.lbl_nap_posl_prostor_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nap_posl_prostor_settings.Location = New System.Drawing.Point(530, 68)
        Me.lbl_nap_posl_prostor_settings.Name = "lbl_nap_posl_prostor_settings"
        Me.lbl_nap_posl_prostor_settings.Size = New System.Drawing.Size(230, 18)
        Me.lbl_nap_posl_prostor_settings.TabIndex = 9
        Me.lbl_nap_posl_prostor_settings.Text = "Posl. prostor:"
        '
        'lbl_nap_uredaj_settings
        '
        Me.lbl_nap_uredaj_settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Appearance8.ForeColor = System.Drawing.Color.White
        Appearance8.TextHAlignAsString = "Left"
        Appearance8.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance8.TextVAlignAsString = "Middle"
        Me.lbl_nap_uredaj_settings.Appearance = Appearance8
        Me.lbl_nap_uredaj_settings.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nap_uredaj_settings.Location = New System.Drawing.Point(770, 68)
        Me.lbl_nap_uredaj_settings.Name = "lbl_nap_uredaj_settings"
        Me.lbl_nap_uredaj_settings.Size = New System.Drawing.Size(244, 18)
        Me.lbl_nap_uredaj_settings.TabIndex = 10
        Me.lbl_nap_uredaj_settings.Text = "Nap. uređaj:"
        '
        'lbl_stat_pdv
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.TextHAlignAsString = "Left"
        Appearance9.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance9.TextVAlignAsString = "Middle"
        Me.lbl_stat_pdv.Appearance = Appearance9
        Me.lbl_stat_pdv.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_stat_pdv.Location = New System.Drawing.Point(10, 88)
        Me.lbl_stat_pdv.Name = "lbl_stat_pdv"
        Me.lbl_stat_pdv.Size = New System.Drawing.Size(150, 18)
        Me.lbl_stat_pdv.TabIndex = 11
        Me.lbl_stat_pdv.Text = "U sustavu PDV-a:"
        '
        'lbl_u_sustavu_pdv
        '
        Appearance10.BackColor = System.Drawing.Color.Transparent
        Appearance10.ForeColor = System.Drawing.Color.White
        Appearance10.TextHAlignAsString = "Left"
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance10.TextVAlignAsString = "Middle"
        Me.lbl_u_sustavu_pdv.Appearance = Appearance10
        Me.lbl_u_sustavu_pdv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_u_sustavu_pdv.Location = New System.Drawing.Point(160, 88)
        Me.lbl_u_sustavu_pdv.Name = "lbl_u_sustavu_pdv"
        Me.lbl_u_sustavu_pdv.Size = New System.Drawing.Size(60, 18)
        Me.lbl_u_sustavu_pdv.TabIndex = 12
        Me.lbl_u_sustavu_pdv.Text = "DA"
        '
        'lbl_nefiskal_racuni_info
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.TextHAlignAsString = "Center"
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance11.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_racuni_info.Appearance = Appearance11
        Me.lbl_nefiskal_racuni_info.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nefiskal_racuni_info.Location = New System.Drawing.Point(10, 108)
        Me.lbl_nefiskal_racuni_info.Name = "lbl_nefiskal_racuni_info"
        Me.lbl_nefiskal_racuni_info.Size = New System.Drawing.Size(330, 18)
        Me.lbl_nefiskal_racuni_info.TabIndex = 13
        Me.lbl_nefiskal_racuni_info.Text = ""
        '
        'lbl_nefiskal_napojnice_info
        '
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.TextHAlignAsString = "Center"
        Appearance12.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance12.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_napojnice_info.Appearance = Appearance12
        Me.lbl_nefiskal_napojnice_info.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nefiskal_napojnice_info.Location = New System.Drawing.Point(347, 108)
        Me.lbl_nefiskal_napojnice_info.Name = "lbl_nefiskal_napojnice_info"
        Me.lbl_nefiskal_napojnice_info.Size = New System.Drawing.Size(330, 18)
        Me.lbl_nefiskal_napojnice_info.TabIndex = 14
        Me.lbl_nefiskal_napojnice_info.Text = ""
        '
        'lbl_nefiskal_eracuni_info
        '
        Me.lbl_nefiskal_eracuni_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.Color.Transparent
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.TextHAlignAsString = "Center"
        Appearance13.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance13.TextVAlignAsString = "Middle"
        Me.lbl_nefiskal_eracuni_info.Appearance = Appearance13
        Me.lbl_nefiskal_eracuni_info.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbl_nefiskal_eracuni_info.Location = New System.Drawing.Point(684, 108)
        Me.lbl_nefiskal_eracuni_info.Name = "lbl_nefiskal_eracuni_info"
        Me.lbl_nefiskal_eracuni_info.Size = New System.Drawing.Size(330, 18)
        Me.lbl_nefiskal_eracuni_info.TabIndex = 15
        Me.lbl_nefiskal_eracuni_info.Text = ""
        '
        'lbl_licence_expire
        '
        Appearance14.BackColor = System.Drawing.Color.Black
        Appearance14.ForeColor = System.Drawing.Color.Red
        Appearance14.TextHAlignAsString = "Center"
        Appearance14.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance14.TextVAlignAsString = "Middle"
        Me.lbl_licence_expire.Appearance = Appearance14
        Me.lbl_licence_expire.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_licence_expire.Location = New System.Drawing.Point(231, 86)
        Me.lbl_licence_expire.Name = "lbl_licence_expire"
        Me.lbl_licence_expire.Size = New System.Drawing.Size(560, 20)
        Me.lbl_licence_expire.TabIndex = 16
        Me.lbl_licence_expire.Text = ""
        Me.lbl_licence_expire.Visible = False
        '
        'panel_login
        '
        '
        'panel_login.ClientArea
        '
        Me.panel_login.ClientArea.Controls.Add(Me.lbl_prijava)
        Me.panel_login.ClientArea.Controls.Add(Me.lbl_lozinka)
        Me.panel_login.ClientArea.Controls.Add(Me.TextBox_password)
        Me.panel_login.ClientArea.Controls.Add(Me.panel_keypad)
        Me.panel_login.ClientArea.Controls.Add(Me.lbl_popust)
        Me.panel_login.ClientArea.Controls.Add(Me.lbl_dugovanje)
        Me.panel_login.Location = New System.Drawing.Point(302, 160)
        Me.panel_login.Name = "panel_login"
        Me.panel_login.Size = New System.Drawing.Size(420, 500)
        Me.panel_login.TabIndex = 17
        '
        'lbl_prijava
        '
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.TextHAlignAsString = "Center"
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance15.TextVAlignAsString = "Middle"
        Me.lbl_prijava.Appearance = Appearance15
        Me.lbl_prijava.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_prijava.Location = New System.Drawing.Point(10, 10)
        Me.lbl_prijava.Name = "lbl_prijava"
        Me.lbl_prijava.Size = New System.Drawing.Size(400, 40)
        Me.lbl_prijava.TabIndex = 18
        Me.lbl_prijava.Text = "PRIJAVA"
        '
        'lbl_lozinka
        '
        Appearance16.BackColor = System.Drawing.Color.Transparent
        Appearance16.ForeColor = System.Drawing.Color.White
        Appearance16.TextHAlignAsString = "Center"
        Appearance16.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance16.TextVAlignAsString = "Middle"
        Me.lbl_lozinka.Appearance = Appearance16
        Me.lbl_lozinka.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.lbl_lozinka.Location = New System.Drawing.Point(10, 55)
        Me.lbl_lozinka.Name = "lbl_lozinka"
        Me.lbl_lozinka.Size = New System.Drawing.Size(400, 25)
        Me.lbl_lozinka.TabIndex = 19
        Me.lbl_lozinka.Text = "Lozinka ili kartica djelatnika:"
        '
        'TextBox_password
        '
        Me.TextBox_password.BackColor = System.Drawing.Color.White
        Me.TextBox_password.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_password.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.TextBox_password.ForeColor = System.Drawing.Color.Black
        Me.TextBox_password.Location = New System.Drawing.Point(10, 85)
        Me.TextBox_password.MaxLength = 30
        Me.TextBox_password.Name = "TextBox_password"
        Me.TextBox_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_password.Size = New System.Drawing.Size(400, 40)
        Me.TextBox_password.TabIndex = 20
        Me.TextBox_password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panel_keypad
        '
        Me.panel_keypad.Controls.Add(Me.btn_key_1)
        Me.panel_keypad.Controls.Add(Me.btn_key_2)
        Me.panel_keypad.Controls.Add(Me.btn_key_3)
        Me.panel_keypad.Controls.Add(Me.btn_key_4)
        Me.panel_keypad.Controls.Add(Me.btn_key_5)
        Me.panel_keypad.Controls.Add(Me.btn_key_6)
        Me.panel_keypad.Controls.Add(Me.btn_key_7)
        Me.panel_keypad.Controls.Add(Me.btn_key_8)
        Me.panel_keypad.Controls.Add(Me.btn_key_9)
        Me.panel_keypad.Controls.Add(Me.btn_key_C)
        Me.panel_keypad.Controls.Add(Me.btn_key_0)
        Me.panel_keypad.Controls.Add(Me.btn_key_OK)
        Me.panel_keypad.Location = New System.Drawing.Point(35, 135)
        Me.panel_keypad.Name = "panel_keypad"
        Me.panel_keypad.Size = New System.Drawing.Size(350, 300)
        Me.panel_keypad.TabIndex = 21
        '
        'btn_key_1
        '
        Me.btn_key_1.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.FontData.BoldAsString = "True"
        Me.btn_key_1.Appearance = Appearance17
        Me.btn_key_1.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_1.Location = New System.Drawing.Point(0, 0)
        Me.btn_key_1.Name = "btn_key_1"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_1.PressedAppearance = Appearance18
        Me.btn_key_1.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_1.TabIndex = 22
        Me.btn_key_1.Text = "1"
        Me.btn_key_1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_2
        '
        Me.btn_key_2.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Me.btn_key_2.Appearance = Appearance19
        Me.btn_key_2.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_2.Location = New System.Drawing.Point(120, 0)
        Me.btn_key_2.Name = "btn_key_2"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_2.PressedAppearance = Appearance20
        Me.btn_key_2.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_2.TabIndex = 23
        Me.btn_key_2.Text = "2"
        Me.btn_key_2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_3
        '
        Me.btn_key_3.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.FontData.BoldAsString = "True"
        Me.btn_key_3.Appearance = Appearance21
        Me.btn_key_3.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_3.Location = New System.Drawing.Point(240, 0)
        Me.btn_key_3.Name = "btn_key_3"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_3.PressedAppearance = Appearance22
        Me.btn_key_3.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_3.TabIndex = 24
        Me.btn_key_3.Text = "3"
        Me.btn_key_3.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_4
        '
        Me.btn_key_4.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Me.btn_key_4.Appearance = Appearance23
        Me.btn_key_4.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_4.Location = New System.Drawing.Point(0, 76)
        Me.btn_key_4.Name = "btn_key_4"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_4.PressedAppearance = Appearance24
        Me.btn_key_4.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_4.TabIndex = 25
        Me.btn_key_4.Text = "4"
        Me.btn_key_4.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_5
        '
        Me.btn_key_5.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Me.btn_key_5.Appearance = Appearance25
        Me.btn_key_5.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_5.Location = New System.Drawing.Point(120, 76)
        Me.btn_key_5.Name = "btn_key_5"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_5.PressedAppearance = Appearance26
        Me.btn_key_5.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_5.TabIndex = 26
        Me.btn_key_5.Text = "5"
        Me.btn_key_5.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_6
        '
        Me.btn_key_6.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Me.btn_key_6.Appearance = Appearance27
        Me.btn_key_6.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_6.Location = New System.Drawing.Point(240, 76)
        Me.btn_key_6.Name = "btn_key_6"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_6.PressedAppearance = Appearance28
        Me.btn_key_6.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_6.TabIndex = 27
        Me.btn_key_6.Text = "6"
        Me.btn_key_6.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_7
        '
        Me.btn_key_7.AcceptsFocus = False
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.FontData.BoldAsString = "True"
        Me.btn_key_7.Appearance = Appearance29
        Me.btn_key_7.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_7.Location = New System.Drawing.Point(0, 152)
        Me.btn_key_7.Name = "btn_key_7"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_7.PressedAppearance = Appearance30
        Me.btn_key_7.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_7.TabIndex = 28
        Me.btn_key_7.Text = "7"
        Me.btn_key_7.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_8
        '
        Me.btn_key_8.AcceptsFocus = False
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.FontData.BoldAsString = "True"
        Me.btn_key_8.Appearance = Appearance31
        Me.btn_key_8.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_8.Location = New System.Drawing.Point(120, 152)
        Me.btn_key_8.Name = "btn_key_8"
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_8.PressedAppearance = Appearance32
        Me.btn_key_8.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_8.TabIndex = 29
        Me.btn_key_8.Text = "8"
        Me.btn_key_8.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_9
        '
        Me.btn_key_9.AcceptsFocus = False
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance33.FontData.BoldAsString = "True"
        Me.btn_key_9.Appearance = Appearance33
        Me.btn_key_9.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_9.Location = New System.Drawing.Point(240, 152)
        Me.btn_key_9.Name = "btn_key_9"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_9.PressedAppearance = Appearance34
        Me.btn_key_9.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_9.TabIndex = 30
        Me.btn_key_9.Text = "9"
        Me.btn_key_9.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_C
        '
        Me.btn_key_C.AcceptsFocus = False
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.FontData.BoldAsString = "True"
        Me.btn_key_C.Appearance = Appearance35
        Me.btn_key_C.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_C.Location = New System.Drawing.Point(0, 228)
        Me.btn_key_C.Name = "btn_key_C"
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_C.PressedAppearance = Appearance36
        Me.btn_key_C.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_C.TabIndex = 31
        Me.btn_key_C.Text = "C"
        Me.btn_key_C.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_0
        '
        Me.btn_key_0.AcceptsFocus = False
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.FontData.BoldAsString = "True"
        Me.btn_key_0.Appearance = Appearance37
        Me.btn_key_0.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_0.Location = New System.Drawing.Point(120, 228)
        Me.btn_key_0.Name = "btn_key_0"
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_0.PressedAppearance = Appearance38
        Me.btn_key_0.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_0.TabIndex = 32
        Me.btn_key_0.Text = "0"
        Me.btn_key_0.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_key_OK
        '
        Me.btn_key_OK.AcceptsFocus = False
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance39.FontData.BoldAsString = "True"
        Me.btn_key_OK.Appearance = Appearance39
        Me.btn_key_OK.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold)
        Me.btn_key_OK.Location = New System.Drawing.Point(240, 228)
        Me.btn_key_OK.Name = "btn_key_OK"
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_key_OK.PressedAppearance = Appearance40
        Me.btn_key_OK.Size = New System.Drawing.Size(110, 70)
        Me.btn_key_OK.TabIndex = 33
        Me.btn_key_OK.Text = "OK"
        Me.btn_key_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_popust
        '
        Appearance41.BackColor = System.Drawing.Color.Transparent
        Appearance41.ForeColor = System.Drawing.Color.LightGreen
        Appearance41.TextHAlignAsString = "Center"
        Appearance41.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance41.TextVAlignAsString = "Middle"
        Me.lbl_popust.Appearance = Appearance41
        Me.lbl_popust.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_popust.Location = New System.Drawing.Point(10, 440)
        Me.lbl_popust.Name = "lbl_popust"
        Me.lbl_popust.Size = New System.Drawing.Size(400, 24)
        Me.lbl_popust.TabIndex = 34
        Me.lbl_popust.Text = ""
        '
        'lbl_dugovanje
        '
        Appearance42.BackColor = System.Drawing.Color.Transparent
        Appearance42.ForeColor = System.Drawing.Color.Red
        Appearance42.TextHAlignAsString = "Center"
        Appearance42.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance42.TextVAlignAsString = "Middle"
        Me.lbl_dugovanje.Appearance = Appearance42
        Me.lbl_dugovanje.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_dugovanje.Location = New System.Drawing.Point(10, 466)
        Me.lbl_dugovanje.Name = "lbl_dugovanje"
        Me.lbl_dugovanje.Size = New System.Drawing.Size(400, 30)
        Me.lbl_dugovanje.TabIndex = 35
        Me.lbl_dugovanje.Text = ""
        Me.lbl_dugovanje.Visible = False
        '
        'panel_bottom
        '
        Me.panel_bottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'panel_bottom.ClientArea
        '
        Me.panel_bottom.ClientArea.Controls.Add(Me.lbl_F_options)
        Me.panel_bottom.Location = New System.Drawing.Point(0, 702)
        Me.panel_bottom.Name = "panel_bottom"
        Me.panel_bottom.Size = New System.Drawing.Size(1024, 40)
        Me.panel_bottom.TabIndex = 36
        '
        'lbl_F_options
        '
        Me.lbl_F_options.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance43.BackColor = System.Drawing.Color.Transparent
        Appearance43.ForeColor = System.Drawing.Color.Gold
        Appearance43.TextHAlignAsString = "Center"
        Appearance43.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance43.TextVAlignAsString = "Middle"
        Me.lbl_F_options.Appearance = Appearance43
        Me.lbl_F_options.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbl_F_options.Location = New System.Drawing.Point(0, 5)
        Me.lbl_F_options.Name = "lbl_F_options"
        Me.lbl_F_options.Size = New System.Drawing.Size(1024, 30)
        Me.lbl_F_options.TabIndex = 37
        Me.lbl_F_options.Text = "Enter - Prijava    Esc - Brisanje unosa"
        '
        'UserControl_LOGIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.ultra_panel_back)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "UserControl_LOGIN"
        Me.Size = New System.Drawing.Size(1024, 742)
        Me.ultra_panel_back.ClientArea.ResumeLayout(False)
        Me.ultra_panel_back.ResumeLayout(False)
        Me.panel_top.ClientArea.ResumeLayout(False)
        Me.panel_top.ResumeLayout(False)
        Me.panel_login.ClientArea.ResumeLayout(False)
        Me.panel_login.ClientArea.PerformLayout()
        Me.panel_bottom.ClientArea.ResumeLayout(False)
        Me.panel_bottom.ResumeLayout(False)
        Me.panel_login.ResumeLayout(False)
        Me.panel_keypad.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ultra_panel_back As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents panel_top As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl_ObjektType As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_ObjektName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_date As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_Time As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_fiskalizacija_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_certifikat_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nap_posl_prostor_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nap_uredaj_settings As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_stat_pdv As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_u_sustavu_pdv As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_racuni_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_napojnice_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_nefiskal_eracuni_info As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_licence_expire As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panel_login As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl_prijava As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_lozinka As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents TextBox_password As System.Windows.Forms.TextBox
    Friend WithEvents panel_keypad As System.Windows.Forms.Panel
    Friend WithEvents btn_key_1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_8 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_9 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_C As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_0 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_key_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_popust As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lbl_dugovanje As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents panel_bottom As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents lbl_F_options As Infragistics.Win.Misc.UltraLabel
End Class
