<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Skladiste_PRIMKA_Zaglavlje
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_PRIMKA_Zaglavlje))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton3 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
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
        Me.txt_osnovica = New System.Windows.Forms.TextBox()
        Me.lbl_Stat_7 = New System.Windows.Forms.Label()
        Me.lbl_Stat_1 = New System.Windows.Forms.Label()
        Me.lbl_Stat_6 = New System.Windows.Forms.Label()
        Me.lbl_Stat_5 = New System.Windows.Forms.Label()
        Me.lbl_Stat_4 = New System.Windows.Forms.Label()
        Me.txt_pdv = New System.Windows.Forms.TextBox()
        Me.txt_ukupno = New System.Windows.Forms.TextBox()
        Me.lbl_Stat_8 = New System.Windows.Forms.Label()
        Me.txt_dobavljac = New System.Windows.Forms.TextBox()
        Me.txt_broj_primke = New System.Windows.Forms.TextBox()
        Me.lbl_Stat_2 = New System.Windows.Forms.Label()
        Me.lbl_Stat_3 = New System.Windows.Forms.Label()
        Me.lbl_Stat_9 = New System.Windows.Forms.Label()
        Me.txt_napomena = New System.Windows.Forms.TextBox()
        Me.lbl_Stat_11 = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.UltraButton_Select_DatumPrimke = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_DatumPrimke = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfo_DatumPrimke = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLookMain = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.UltraButton_Select_DatumKnjizenja = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_DatumKnjizenja = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfo_DatumKnjizenja = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraButton_Select_DatumDospijeca = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_DatumDospijeca = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfo_DatumDospijeca = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Select_Dobavljac = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.UltraButton_Select_DatumDospijeca_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Select_DatumPrimke_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Select_DatumKnjizenja_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Select_Dobavljac_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Minute_MINUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Minute_PLUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Hour_MINUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Hour_PLUS = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_separator_start = New System.Windows.Forms.Label()
        Me.txt_hour = New System.Windows.Forms.TextBox()
        Me.txt_minute = New System.Windows.Forms.TextBox()
        Me.lbl_Stat_14 = New System.Windows.Forms.Label()
        Me.txt_sys_broj = New System.Windows.Forms.TextBox()
        CType(Me.UltraCalCombo_DatumPrimke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalCombo_DatumKnjizenja, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalCombo_DatumDospijeca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_osnovica
        '
        Me.txt_osnovica.BackColor = System.Drawing.Color.White
        Me.txt_osnovica.ForeColor = System.Drawing.Color.Black
        Me.txt_osnovica.Location = New System.Drawing.Point(180, 488)
        Me.txt_osnovica.MaxLength = 10
        Me.txt_osnovica.Name = "txt_osnovica"
        Me.txt_osnovica.Size = New System.Drawing.Size(348, 30)
        Me.txt_osnovica.TabIndex = 30
        '
        'lbl_Stat_7
        '
        Me.lbl_Stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_7.Location = New System.Drawing.Point(12, 488)
        Me.lbl_Stat_7.Name = "lbl_Stat_7"
        Me.lbl_Stat_7.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_7.TabIndex = 29
        Me.lbl_Stat_7.Text = "x Iznos osnovice:"
        Me.lbl_Stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(12, 96)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_1.TabIndex = 1
        Me.lbl_Stat_1.Text = "x Sistemski broj:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_6
        '
        Me.lbl_Stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_6.Location = New System.Drawing.Point(12, 266)
        Me.lbl_Stat_6.Name = "lbl_Stat_6"
        Me.lbl_Stat_6.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_6.TabIndex = 9
        Me.lbl_Stat_6.Text = "xDatum dospijeca:"
        Me.lbl_Stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_5
        '
        Me.lbl_Stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_5.Location = New System.Drawing.Point(12, 366)
        Me.lbl_Stat_5.Name = "lbl_Stat_5"
        Me.lbl_Stat_5.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_5.TabIndex = 17
        Me.lbl_Stat_5.Text = "xDatum knjizenja:"
        Me.lbl_Stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(12, 304)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_4.TabIndex = 13
        Me.lbl_Stat_4.Text = "xDatum primke:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_pdv
        '
        Me.txt_pdv.BackColor = System.Drawing.Color.White
        Me.txt_pdv.ForeColor = System.Drawing.Color.Black
        Me.txt_pdv.Location = New System.Drawing.Point(180, 522)
        Me.txt_pdv.MaxLength = 10
        Me.txt_pdv.Name = "txt_pdv"
        Me.txt_pdv.Size = New System.Drawing.Size(348, 30)
        Me.txt_pdv.TabIndex = 32
        '
        'txt_ukupno
        '
        Me.txt_ukupno.BackColor = System.Drawing.Color.White
        Me.txt_ukupno.ForeColor = System.Drawing.Color.Black
        Me.txt_ukupno.Location = New System.Drawing.Point(180, 556)
        Me.txt_ukupno.MaxLength = 12
        Me.txt_ukupno.Name = "txt_ukupno"
        Me.txt_ukupno.Size = New System.Drawing.Size(348, 30)
        Me.txt_ukupno.TabIndex = 34
        '
        'lbl_Stat_8
        '
        Me.lbl_Stat_8.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_8.Location = New System.Drawing.Point(12, 522)
        Me.lbl_Stat_8.Name = "lbl_Stat_8"
        Me.lbl_Stat_8.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_8.TabIndex = 31
        Me.lbl_Stat_8.Text = "x Iznos PDV-a:"
        Me.lbl_Stat_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_dobavljac
        '
        Me.txt_dobavljac.AcceptsReturn = True
        Me.txt_dobavljac.BackColor = System.Drawing.Color.White
        Me.txt_dobavljac.ForeColor = System.Drawing.Color.Black
        Me.txt_dobavljac.Location = New System.Drawing.Point(12, 227)
        Me.txt_dobavljac.MaxLength = 50
        Me.txt_dobavljac.Name = "txt_dobavljac"
        Me.txt_dobavljac.ReadOnly = True
        Me.txt_dobavljac.Size = New System.Drawing.Size(377, 30)
        Me.txt_dobavljac.TabIndex = 6
        '
        'txt_broj_primke
        '
        Me.txt_broj_primke.BackColor = System.Drawing.Color.White
        Me.txt_broj_primke.ForeColor = System.Drawing.Color.Black
        Me.txt_broj_primke.Location = New System.Drawing.Point(180, 159)
        Me.txt_broj_primke.MaxLength = 25
        Me.txt_broj_primke.Name = "txt_broj_primke"
        Me.txt_broj_primke.Size = New System.Drawing.Size(348, 30)
        Me.txt_broj_primke.TabIndex = 4
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(12, 159)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_2.TabIndex = 3
        Me.lbl_Stat_2.Text = "xBroj primke:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(12, 195)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(223, 31)
        Me.lbl_Stat_3.TabIndex = 5
        Me.lbl_Stat_3.Text = "xNaziv dobavljaca:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_9
        '
        Me.lbl_Stat_9.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_9.Location = New System.Drawing.Point(12, 556)
        Me.lbl_Stat_9.Name = "lbl_Stat_9"
        Me.lbl_Stat_9.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_9.TabIndex = 33
        Me.lbl_Stat_9.Text = "x Ukupni iznos:"
        Me.lbl_Stat_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_napomena
        '
        Me.txt_napomena.BackColor = System.Drawing.Color.White
        Me.txt_napomena.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_napomena.ForeColor = System.Drawing.Color.Black
        Me.txt_napomena.Location = New System.Drawing.Point(122, 595)
        Me.txt_napomena.MaxLength = 50
        Me.txt_napomena.Name = "txt_napomena"
        Me.txt_napomena.Size = New System.Drawing.Size(406, 23)
        Me.txt_napomena.TabIndex = 36
        '
        'lbl_Stat_11
        '
        Me.lbl_Stat_11.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_11.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_11.Location = New System.Drawing.Point(12, 592)
        Me.lbl_Stat_11.Name = "lbl_Stat_11"
        Me.lbl_Stat_11.Size = New System.Drawing.Size(109, 31)
        Me.lbl_Stat_11.TabIndex = 35
        Me.lbl_Stat_11.Text = "x Napomena:"
        Me.lbl_Stat_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(6, 4)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(529, 63)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x OSNOVNI PODACI PRIMKE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Select_DatumPrimke
        '
        Me.UltraButton_Select_DatumPrimke.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_DatumPrimke.Appearance = Appearance1
        Me.UltraButton_Select_DatumPrimke.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_DatumPrimke.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_DatumPrimke.Location = New System.Drawing.Point(397, 303)
        Me.UltraButton_Select_DatumPrimke.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_DatumPrimke.Name = "UltraButton_Select_DatumPrimke"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_DatumPrimke.PressedAppearance = Appearance2
        Me.UltraButton_Select_DatumPrimke.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_DatumPrimke.TabIndex = 15
        Me.UltraButton_Select_DatumPrimke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_DatumPrimke
        '
        Me.UltraCalCombo_DatumPrimke.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.UltraCalCombo_DatumPrimke.CalendarInfo = Me.UltraCalendarInfo_DatumPrimke
        Me.UltraCalCombo_DatumPrimke.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_DatumPrimke.DateButtons.Add(DateButton1)
        Me.UltraCalCombo_DatumPrimke.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_DatumPrimke.Location = New System.Drawing.Point(180, 304)
        Me.UltraCalCombo_DatumPrimke.Name = "UltraCalCombo_DatumPrimke"
        Me.UltraCalCombo_DatumPrimke.NonAutoSizeHeight = 30
        Me.UltraCalCombo_DatumPrimke.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_DatumPrimke.Size = New System.Drawing.Size(209, 30)
        Me.UltraCalCombo_DatumPrimke.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_DatumPrimke.TabIndex = 14
        Me.UltraCalCombo_DatumPrimke.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_DatumPrimke.Value = CType(resources.GetObject("UltraCalCombo_DatumPrimke.Value"), Object)
        '
        'UltraCalendarInfo_DatumPrimke
        '
        Me.UltraCalendarInfo_DatumPrimke.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfo_DatumPrimke.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfo_DatumPrimke.MaxSelectedDays = 1
        Me.UltraCalendarInfo_DatumPrimke.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraCalendarLookMain
        '
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraCalendarLookMain.MonthAppearance = Appearance3
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraCalendarLookMain.MonthHeaderAppearance = Appearance4
        '
        'UltraButton_Select_DatumKnjizenja
        '
        Me.UltraButton_Select_DatumKnjizenja.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_DatumKnjizenja.Appearance = Appearance5
        Me.UltraButton_Select_DatumKnjizenja.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_DatumKnjizenja.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_DatumKnjizenja.Location = New System.Drawing.Point(397, 365)
        Me.UltraButton_Select_DatumKnjizenja.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_DatumKnjizenja.Name = "UltraButton_Select_DatumKnjizenja"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_DatumKnjizenja.PressedAppearance = Appearance6
        Me.UltraButton_Select_DatumKnjizenja.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_DatumKnjizenja.TabIndex = 19
        Me.UltraButton_Select_DatumKnjizenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_DatumKnjizenja
        '
        Me.UltraCalCombo_DatumKnjizenja.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.UltraCalCombo_DatumKnjizenja.CalendarInfo = Me.UltraCalendarInfo_DatumKnjizenja
        Me.UltraCalCombo_DatumKnjizenja.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_DatumKnjizenja.DateButtons.Add(DateButton2)
        Me.UltraCalCombo_DatumKnjizenja.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_DatumKnjizenja.Location = New System.Drawing.Point(180, 366)
        Me.UltraCalCombo_DatumKnjizenja.Name = "UltraCalCombo_DatumKnjizenja"
        Me.UltraCalCombo_DatumKnjizenja.NonAutoSizeHeight = 30
        Me.UltraCalCombo_DatumKnjizenja.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_DatumKnjizenja.Size = New System.Drawing.Size(209, 30)
        Me.UltraCalCombo_DatumKnjizenja.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_DatumKnjizenja.TabIndex = 18
        Me.UltraCalCombo_DatumKnjizenja.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_DatumKnjizenja.Value = New Date(2010, 10, 13, 0, 0, 0, 0)
        '
        'UltraCalendarInfo_DatumKnjizenja
        '
        Me.UltraCalendarInfo_DatumKnjizenja.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfo_DatumKnjizenja.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfo_DatumKnjizenja.MaxSelectedDays = 1
        Me.UltraCalendarInfo_DatumKnjizenja.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraButton_Select_DatumDospijeca
        '
        Me.UltraButton_Select_DatumDospijeca.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_DatumDospijeca.Appearance = Appearance7
        Me.UltraButton_Select_DatumDospijeca.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_DatumDospijeca.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_DatumDospijeca.Location = New System.Drawing.Point(397, 265)
        Me.UltraButton_Select_DatumDospijeca.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_DatumDospijeca.Name = "UltraButton_Select_DatumDospijeca"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_DatumDospijeca.PressedAppearance = Appearance8
        Me.UltraButton_Select_DatumDospijeca.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_DatumDospijeca.TabIndex = 11
        Me.UltraButton_Select_DatumDospijeca.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_DatumDospijeca
        '
        Me.UltraCalCombo_DatumDospijeca.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.UltraCalCombo_DatumDospijeca.CalendarInfo = Me.UltraCalendarInfo_DatumDospijeca
        Me.UltraCalCombo_DatumDospijeca.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_DatumDospijeca.DateButtons.Add(DateButton3)
        Me.UltraCalCombo_DatumDospijeca.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_DatumDospijeca.Location = New System.Drawing.Point(180, 266)
        Me.UltraCalCombo_DatumDospijeca.Name = "UltraCalCombo_DatumDospijeca"
        Me.UltraCalCombo_DatumDospijeca.NonAutoSizeHeight = 30
        Me.UltraCalCombo_DatumDospijeca.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_DatumDospijeca.Size = New System.Drawing.Size(209, 30)
        Me.UltraCalCombo_DatumDospijeca.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_DatumDospijeca.TabIndex = 10
        Me.UltraCalCombo_DatumDospijeca.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_DatumDospijeca.Value = New Date(2010, 10, 13, 0, 0, 0, 0)
        '
        'UltraCalendarInfo_DatumDospijeca
        '
        Me.UltraCalendarInfo_DatumDospijeca.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfo_DatumDospijeca.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfo_DatumDospijeca.MaxSelectedDays = 1
        Me.UltraCalendarInfo_DatumDospijeca.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance9
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(115, 630)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance10
        Me.UltraButton_down.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_down.TabIndex = 40
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.ForeColor = System.Drawing.Color.Gray
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance15
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(221, 630)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance16
        Me.UltraButton_up.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_up.TabIndex = 41
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.ForeColor = System.Drawing.Color.Gray
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance17
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(9, 630)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance18
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_Keyboard.TabIndex = 39
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance19
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(433, 630)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance20
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_Cancel.TabIndex = 43
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance21
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(327, 630)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance22
        Me.UltraButton_OK.Size = New System.Drawing.Size(100, 72)
        Me.UltraButton_OK.TabIndex = 42
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 682)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(543, 26)
        Me.lbl_F_options_2.TabIndex = 37
        Me.lbl_F_options_2.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Select_Dobavljac
        '
        Me.UltraButton_Select_Dobavljac.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.White
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Dobavljac.Appearance = Appearance23
        Me.UltraButton_Select_Dobavljac.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Dobavljac.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Dobavljac.Location = New System.Drawing.Point(397, 227)
        Me.UltraButton_Select_Dobavljac.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Dobavljac.Name = "UltraButton_Select_Dobavljac"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Dobavljac.PressedAppearance = Appearance24
        Me.UltraButton_Select_Dobavljac.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Dobavljac.TabIndex = 7
        Me.UltraButton_Select_Dobavljac.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 656)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(543, 26)
        Me.lbl_F_options_1.TabIndex = 38
        Me.lbl_F_options_1.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Select_DatumDospijeca_Clear
        '
        Me.UltraButton_Select_DatumDospijeca_Clear.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_DatumDospijeca_Clear.Appearance = Appearance25
        Me.UltraButton_Select_DatumDospijeca_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_DatumDospijeca_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_DatumDospijeca_Clear.Location = New System.Drawing.Point(465, 265)
        Me.UltraButton_Select_DatumDospijeca_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_DatumDospijeca_Clear.Name = "UltraButton_Select_DatumDospijeca_Clear"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_DatumDospijeca_Clear.PressedAppearance = Appearance26
        Me.UltraButton_Select_DatumDospijeca_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_DatumDospijeca_Clear.TabIndex = 12
        Me.UltraButton_Select_DatumDospijeca_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_DatumPrimke_Clear
        '
        Me.UltraButton_Select_DatumPrimke_Clear.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_DatumPrimke_Clear.Appearance = Appearance27
        Me.UltraButton_Select_DatumPrimke_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_DatumPrimke_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_DatumPrimke_Clear.Location = New System.Drawing.Point(465, 303)
        Me.UltraButton_Select_DatumPrimke_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_DatumPrimke_Clear.Name = "UltraButton_Select_DatumPrimke_Clear"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_DatumPrimke_Clear.PressedAppearance = Appearance28
        Me.UltraButton_Select_DatumPrimke_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_DatumPrimke_Clear.TabIndex = 16
        Me.UltraButton_Select_DatumPrimke_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_DatumKnjizenja_Clear
        '
        Me.UltraButton_Select_DatumKnjizenja_Clear.AcceptsFocus = False
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.ForeColor = System.Drawing.Color.White
        Appearance29.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_DatumKnjizenja_Clear.Appearance = Appearance29
        Me.UltraButton_Select_DatumKnjizenja_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_DatumKnjizenja_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_DatumKnjizenja_Clear.Location = New System.Drawing.Point(465, 365)
        Me.UltraButton_Select_DatumKnjizenja_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_DatumKnjizenja_Clear.Name = "UltraButton_Select_DatumKnjizenja_Clear"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_DatumKnjizenja_Clear.PressedAppearance = Appearance30
        Me.UltraButton_Select_DatumKnjizenja_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_DatumKnjizenja_Clear.TabIndex = 20
        Me.UltraButton_Select_DatumKnjizenja_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_Dobavljac_Clear
        '
        Me.UltraButton_Select_Dobavljac_Clear.AcceptsFocus = False
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.FontData.BoldAsString = "True"
        Appearance31.ForeColor = System.Drawing.Color.White
        Appearance31.Image = CType(resources.GetObject("Appearance31.Image"), Object)
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Dobavljac_Clear.Appearance = Appearance31
        Me.UltraButton_Select_Dobavljac_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Dobavljac_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Dobavljac_Clear.Location = New System.Drawing.Point(465, 227)
        Me.UltraButton_Select_Dobavljac_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Dobavljac_Clear.Name = "UltraButton_Select_Dobavljac_Clear"
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Dobavljac_Clear.PressedAppearance = Appearance32
        Me.UltraButton_Select_Dobavljac_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Dobavljac_Clear.TabIndex = 8
        Me.UltraButton_Select_Dobavljac_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Minute_MINUS
        '
        Me.UltraButton_Minute_MINUS.AcceptsFocus = False
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_MINUS.Appearance = Appearance33
        Me.UltraButton_Minute_MINUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Minute_MINUS.Location = New System.Drawing.Point(464, 444)
        Me.UltraButton_Minute_MINUS.Name = "UltraButton_Minute_MINUS"
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_MINUS.PressedAppearance = Appearance34
        Me.UltraButton_Minute_MINUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Minute_MINUS.TabIndex = 28
        Me.UltraButton_Minute_MINUS.Text = "-"
        Me.UltraButton_Minute_MINUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Minute_PLUS
        '
        Me.UltraButton_Minute_PLUS.AcceptsFocus = False
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_PLUS.Appearance = Appearance35
        Me.UltraButton_Minute_PLUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Minute_PLUS.Location = New System.Drawing.Point(464, 408)
        Me.UltraButton_Minute_PLUS.Name = "UltraButton_Minute_PLUS"
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_PLUS.PressedAppearance = Appearance36
        Me.UltraButton_Minute_PLUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Minute_PLUS.TabIndex = 27
        Me.UltraButton_Minute_PLUS.Text = "+"
        Me.UltraButton_Minute_PLUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Hour_MINUS
        '
        Me.UltraButton_Hour_MINUS.AcceptsFocus = False
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_MINUS.Appearance = Appearance37
        Me.UltraButton_Hour_MINUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Hour_MINUS.Location = New System.Drawing.Point(230, 444)
        Me.UltraButton_Hour_MINUS.Name = "UltraButton_Hour_MINUS"
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_MINUS.PressedAppearance = Appearance38
        Me.UltraButton_Hour_MINUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Hour_MINUS.TabIndex = 23
        Me.UltraButton_Hour_MINUS.Text = "-"
        Me.UltraButton_Hour_MINUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Hour_PLUS
        '
        Me.UltraButton_Hour_PLUS.AcceptsFocus = False
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_PLUS.Appearance = Appearance39
        Me.UltraButton_Hour_PLUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Hour_PLUS.Location = New System.Drawing.Point(230, 408)
        Me.UltraButton_Hour_PLUS.Name = "UltraButton_Hour_PLUS"
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_PLUS.PressedAppearance = Appearance40
        Me.UltraButton_Hour_PLUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Hour_PLUS.TabIndex = 22
        Me.UltraButton_Hour_PLUS.Text = "+"
        Me.UltraButton_Hour_PLUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_separator_start
        '
        Me.lbl_separator_start.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_separator_start.Location = New System.Drawing.Point(365, 418)
        Me.lbl_separator_start.Name = "lbl_separator_start"
        Me.lbl_separator_start.Size = New System.Drawing.Size(30, 46)
        Me.lbl_separator_start.TabIndex = 25
        Me.lbl_separator_start.Text = ":"
        Me.lbl_separator_start.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hour
        '
        Me.txt_hour.BackColor = System.Drawing.Color.White
        Me.txt_hour.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_hour.ForeColor = System.Drawing.Color.Black
        Me.txt_hour.Location = New System.Drawing.Point(300, 418)
        Me.txt_hour.MaxLength = 2
        Me.txt_hour.Name = "txt_hour"
        Me.txt_hour.Size = New System.Drawing.Size(59, 46)
        Me.txt_hour.TabIndex = 24
        Me.txt_hour.Text = "23"
        '
        'txt_minute
        '
        Me.txt_minute.BackColor = System.Drawing.Color.White
        Me.txt_minute.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_minute.ForeColor = System.Drawing.Color.Black
        Me.txt_minute.Location = New System.Drawing.Point(401, 418)
        Me.txt_minute.MaxLength = 2
        Me.txt_minute.Name = "txt_minute"
        Me.txt_minute.Size = New System.Drawing.Size(57, 46)
        Me.txt_minute.TabIndex = 26
        Me.txt_minute.Text = "45"
        '
        'lbl_Stat_14
        '
        Me.lbl_Stat_14.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_14.Location = New System.Drawing.Point(12, 430)
        Me.lbl_Stat_14.Name = "lbl_Stat_14"
        Me.lbl_Stat_14.Size = New System.Drawing.Size(212, 31)
        Me.lbl_Stat_14.TabIndex = 21
        Me.lbl_Stat_14.Text = "xVrijeme knjizenja:"
        Me.lbl_Stat_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_sys_broj
        '
        Me.txt_sys_broj.BackColor = System.Drawing.Color.White
        Me.txt_sys_broj.ForeColor = System.Drawing.Color.Black
        Me.txt_sys_broj.Location = New System.Drawing.Point(180, 97)
        Me.txt_sys_broj.MaxLength = 10
        Me.txt_sys_broj.Name = "txt_sys_broj"
        Me.txt_sys_broj.Size = New System.Drawing.Size(141, 30)
        Me.txt_sys_broj.TabIndex = 2
        '
        'frm_Skladiste_PRIMKA_Zaglavlje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(540, 709)
        Me.Controls.Add(Me.lbl_Stat_14)
        Me.Controls.Add(Me.UltraButton_Minute_MINUS)
        Me.Controls.Add(Me.UltraButton_Minute_PLUS)
        Me.Controls.Add(Me.UltraButton_Hour_MINUS)
        Me.Controls.Add(Me.UltraButton_Hour_PLUS)
        Me.Controls.Add(Me.lbl_separator_start)
        Me.Controls.Add(Me.txt_hour)
        Me.Controls.Add(Me.txt_minute)
        Me.Controls.Add(Me.UltraButton_Select_Dobavljac_Clear)
        Me.Controls.Add(Me.UltraButton_Select_DatumKnjizenja_Clear)
        Me.Controls.Add(Me.UltraButton_Select_DatumPrimke_Clear)
        Me.Controls.Add(Me.UltraButton_Select_DatumDospijeca_Clear)
        Me.Controls.Add(Me.UltraButton_Select_Dobavljac)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Select_DatumDospijeca)
        Me.Controls.Add(Me.UltraCalCombo_DatumDospijeca)
        Me.Controls.Add(Me.UltraButton_Select_DatumKnjizenja)
        Me.Controls.Add(Me.UltraCalCombo_DatumKnjizenja)
        Me.Controls.Add(Me.UltraButton_Select_DatumPrimke)
        Me.Controls.Add(Me.UltraCalCombo_DatumPrimke)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.txt_osnovica)
        Me.Controls.Add(Me.lbl_Stat_7)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_Stat_6)
        Me.Controls.Add(Me.lbl_Stat_5)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.txt_pdv)
        Me.Controls.Add(Me.txt_ukupno)
        Me.Controls.Add(Me.lbl_Stat_8)
        Me.Controls.Add(Me.txt_dobavljac)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.lbl_Stat_9)
        Me.Controls.Add(Me.txt_napomena)
        Me.Controls.Add(Me.lbl_Stat_11)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.txt_broj_primke)
        Me.Controls.Add(Me.txt_sys_broj)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_PRIMKA_Zaglavlje"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_PRIMKA_Zaglavlje"
        CType(Me.UltraCalCombo_DatumPrimke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalCombo_DatumKnjizenja, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalCombo_DatumDospijeca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_osnovica As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents txt_pdv As System.Windows.Forms.TextBox
    Friend WithEvents txt_ukupno As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_8 As System.Windows.Forms.Label
    Friend WithEvents txt_dobavljac As System.Windows.Forms.TextBox
    Friend WithEvents txt_broj_primke As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_9 As System.Windows.Forms.Label
    Friend WithEvents txt_napomena As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_11 As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Select_DatumPrimke As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_DatumPrimke As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraButton_Select_DatumKnjizenja As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_DatumKnjizenja As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraButton_Select_DatumDospijeca As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_DatumDospijeca As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraCalendarLookMain As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraCalendarInfo_DatumPrimke As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarInfo_DatumKnjizenja As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarInfo_DatumDospijeca As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Select_Dobavljac As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Select_DatumDospijeca_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_DatumPrimke_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_DatumKnjizenja_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_Dobavljac_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Minute_MINUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Minute_PLUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Hour_MINUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Hour_PLUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_separator_start As System.Windows.Forms.Label
    Friend WithEvents txt_hour As System.Windows.Forms.TextBox
    Friend WithEvents txt_minute As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_14 As System.Windows.Forms.Label
    Friend WithEvents txt_sys_broj As System.Windows.Forms.TextBox
End Class
