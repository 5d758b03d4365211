<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Manag_PONUDA_Query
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Manag_PONUDA_Query))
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.UltraButton_Tvrtka_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tvrtka_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_tvrtka = New System.Windows.Forms.TextBox()
        Me.UltraButton_Osoba_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Osoba_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_osoba = New System.Windows.Forms.TextBox()
        Me.UltraButton_Djelatnik_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Djelatnik_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_djelatnik = New System.Windows.Forms.TextBox()
        Me.UltraButton_Date_End = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_Datum_END = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfoMain_END = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLookMain = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.UltraButton_Date_Start = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_Datum_START = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfoMain_START = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat1_narucitelj = New System.Windows.Forms.Label()
        Me.lbl_stat1_tvrtka = New System.Windows.Forms.Label()
        Me.lbl_stat1_djelatnik = New System.Windows.Forms.Label()
        Me.lbl_headline = New System.Windows.Forms.Label()
        Me.lbl_stat3_time = New System.Windows.Forms.Label()
        Me.lbl_stat2_time = New System.Windows.Forms.Label()
        Me.lbl_djelatnik_ID = New System.Windows.Forms.Label()
        Me.lbl_tvrtka_ID = New System.Windows.Forms.Label()
        Me.lbl_narucitelj_ID = New System.Windows.Forms.Label()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.UltraButton_status_CLEAR = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_status_SELECT = New Infragistics.Win.Misc.UltraButton()
        Me.txt_status = New System.Windows.Forms.TextBox()
        Me.lbl_stat1_status = New System.Windows.Forms.Label()
        Me.lbl_status_ID = New System.Windows.Forms.Label()
        CType(Me.UltraCalCombo_Datum_END, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraCalCombo_Datum_START, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraButton_Tvrtka_CLEAR
        '
        Me.UltraButton_Tvrtka_CLEAR.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Tvrtka_CLEAR.Appearance = Appearance1
        Me.UltraButton_Tvrtka_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Tvrtka_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Tvrtka_CLEAR.Location = New System.Drawing.Point(530, 245)
        Me.UltraButton_Tvrtka_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Tvrtka_CLEAR.Name = "UltraButton_Tvrtka_CLEAR"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tvrtka_CLEAR.PressedAppearance = Appearance2
        Me.UltraButton_Tvrtka_CLEAR.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_Tvrtka_CLEAR.TabIndex = 15
        Me.UltraButton_Tvrtka_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Tvrtka_SELECT
        '
        Me.UltraButton_Tvrtka_SELECT.AcceptsFocus = False
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.ForeColor = System.Drawing.Color.White
        Appearance3.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Tvrtka_SELECT.Appearance = Appearance3
        Me.UltraButton_Tvrtka_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Tvrtka_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Tvrtka_SELECT.Location = New System.Drawing.Point(446, 245)
        Me.UltraButton_Tvrtka_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Tvrtka_SELECT.Name = "UltraButton_Tvrtka_SELECT"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Tvrtka_SELECT.PressedAppearance = Appearance4
        Me.UltraButton_Tvrtka_SELECT.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_Tvrtka_SELECT.TabIndex = 14
        Me.UltraButton_Tvrtka_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_tvrtka
        '
        Me.txt_tvrtka.BackColor = System.Drawing.Color.White
        Me.txt_tvrtka.ForeColor = System.Drawing.Color.Black
        Me.txt_tvrtka.Location = New System.Drawing.Point(158, 256)
        Me.txt_tvrtka.MaxLength = 30
        Me.txt_tvrtka.Name = "txt_tvrtka"
        Me.txt_tvrtka.ReadOnly = True
        Me.txt_tvrtka.Size = New System.Drawing.Size(281, 30)
        Me.txt_tvrtka.TabIndex = 13
        '
        'UltraButton_Osoba_CLEAR
        '
        Me.UltraButton_Osoba_CLEAR.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Osoba_CLEAR.Appearance = Appearance5
        Me.UltraButton_Osoba_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Osoba_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Osoba_CLEAR.Location = New System.Drawing.Point(530, 307)
        Me.UltraButton_Osoba_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Osoba_CLEAR.Name = "UltraButton_Osoba_CLEAR"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Osoba_CLEAR.PressedAppearance = Appearance6
        Me.UltraButton_Osoba_CLEAR.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_Osoba_CLEAR.TabIndex = 20
        Me.UltraButton_Osoba_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Osoba_SELECT
        '
        Me.UltraButton_Osoba_SELECT.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Osoba_SELECT.Appearance = Appearance7
        Me.UltraButton_Osoba_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Osoba_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Osoba_SELECT.Location = New System.Drawing.Point(446, 307)
        Me.UltraButton_Osoba_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Osoba_SELECT.Name = "UltraButton_Osoba_SELECT"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Osoba_SELECT.PressedAppearance = Appearance8
        Me.UltraButton_Osoba_SELECT.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_Osoba_SELECT.TabIndex = 19
        Me.UltraButton_Osoba_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_osoba
        '
        Me.txt_osoba.BackColor = System.Drawing.Color.White
        Me.txt_osoba.ForeColor = System.Drawing.Color.Black
        Me.txt_osoba.Location = New System.Drawing.Point(158, 318)
        Me.txt_osoba.MaxLength = 30
        Me.txt_osoba.Name = "txt_osoba"
        Me.txt_osoba.ReadOnly = True
        Me.txt_osoba.Size = New System.Drawing.Size(281, 30)
        Me.txt_osoba.TabIndex = 18
        '
        'UltraButton_Djelatnik_CLEAR
        '
        Me.UltraButton_Djelatnik_CLEAR.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Djelatnik_CLEAR.Appearance = Appearance9
        Me.UltraButton_Djelatnik_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Djelatnik_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Djelatnik_CLEAR.Location = New System.Drawing.Point(530, 183)
        Me.UltraButton_Djelatnik_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Djelatnik_CLEAR.Name = "UltraButton_Djelatnik_CLEAR"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Djelatnik_CLEAR.PressedAppearance = Appearance10
        Me.UltraButton_Djelatnik_CLEAR.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_Djelatnik_CLEAR.TabIndex = 10
        Me.UltraButton_Djelatnik_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Djelatnik_SELECT
        '
        Me.UltraButton_Djelatnik_SELECT.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Djelatnik_SELECT.Appearance = Appearance11
        Me.UltraButton_Djelatnik_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Djelatnik_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Djelatnik_SELECT.Location = New System.Drawing.Point(446, 183)
        Me.UltraButton_Djelatnik_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Djelatnik_SELECT.Name = "UltraButton_Djelatnik_SELECT"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Djelatnik_SELECT.PressedAppearance = Appearance12
        Me.UltraButton_Djelatnik_SELECT.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_Djelatnik_SELECT.TabIndex = 9
        Me.UltraButton_Djelatnik_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_djelatnik
        '
        Me.txt_djelatnik.BackColor = System.Drawing.Color.White
        Me.txt_djelatnik.ForeColor = System.Drawing.Color.Black
        Me.txt_djelatnik.Location = New System.Drawing.Point(157, 194)
        Me.txt_djelatnik.MaxLength = 30
        Me.txt_djelatnik.Name = "txt_djelatnik"
        Me.txt_djelatnik.ReadOnly = True
        Me.txt_djelatnik.Size = New System.Drawing.Size(281, 30)
        Me.txt_djelatnik.TabIndex = 8
        '
        'UltraButton_Date_End
        '
        Me.UltraButton_Date_End.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Date_End.Appearance = Appearance13
        Me.UltraButton_Date_End.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Date_End.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Date_End.Location = New System.Drawing.Point(447, 112)
        Me.UltraButton_Date_End.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Date_End.Name = "UltraButton_Date_End"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Date_End.PressedAppearance = Appearance14
        Me.UltraButton_Date_End.Size = New System.Drawing.Size(80, 37)
        Me.UltraButton_Date_End.TabIndex = 6
        Me.UltraButton_Date_End.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_Datum_END
        '
        Me.UltraCalCombo_Datum_END.AllowNull = False
        Me.UltraCalCombo_Datum_END.CalendarInfo = Me.UltraCalendarInfoMain_END
        Me.UltraCalCombo_Datum_END.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_Datum_END.DateButtons.Add(DateButton1)
        Me.UltraCalCombo_Datum_END.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_Datum_END.Location = New System.Drawing.Point(157, 112)
        Me.UltraCalCombo_Datum_END.Name = "UltraCalCombo_Datum_END"
        Me.UltraCalCombo_Datum_END.NonAutoSizeHeight = 30
        Me.UltraCalCombo_Datum_END.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_Datum_END.Size = New System.Drawing.Size(281, 30)
        Me.UltraCalCombo_Datum_END.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_Datum_END.TabIndex = 5
        Me.UltraCalCombo_Datum_END.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_Datum_END.Value = New Date(2010, 10, 13, 0, 0, 0, 0)
        '
        'UltraCalendarInfoMain_END
        '
        Me.UltraCalendarInfoMain_END.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfoMain_END.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfoMain_END.MaxSelectedDays = 1
        Me.UltraCalendarInfoMain_END.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraCalendarLookMain
        '
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraCalendarLookMain.MonthAppearance = Appearance15
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraCalendarLookMain.MonthHeaderAppearance = Appearance16
        '
        'UltraButton_Date_Start
        '
        Me.UltraButton_Date_Start.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Date_Start.Appearance = Appearance17
        Me.UltraButton_Date_Start.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Date_Start.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Date_Start.Location = New System.Drawing.Point(447, 73)
        Me.UltraButton_Date_Start.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Date_Start.Name = "UltraButton_Date_Start"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Date_Start.PressedAppearance = Appearance18
        Me.UltraButton_Date_Start.Size = New System.Drawing.Size(80, 37)
        Me.UltraButton_Date_Start.TabIndex = 3
        Me.UltraButton_Date_Start.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_Datum_START
        '
        Me.UltraCalCombo_Datum_START.AllowNull = False
        Me.UltraCalCombo_Datum_START.CalendarInfo = Me.UltraCalendarInfoMain_START
        Me.UltraCalCombo_Datum_START.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_Datum_START.DateButtons.Add(DateButton2)
        Me.UltraCalCombo_Datum_START.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_Datum_START.Location = New System.Drawing.Point(157, 73)
        Me.UltraCalCombo_Datum_START.Name = "UltraCalCombo_Datum_START"
        Me.UltraCalCombo_Datum_START.NonAutoSizeHeight = 30
        Me.UltraCalCombo_Datum_START.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_Datum_START.Size = New System.Drawing.Size(281, 30)
        Me.UltraCalCombo_Datum_START.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_Datum_START.TabIndex = 2
        Me.UltraCalCombo_Datum_START.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_Datum_START.Value = New Date(2010, 10, 13, 0, 0, 0, 0)
        '
        'UltraCalendarInfoMain_START
        '
        Me.UltraCalendarInfoMain_START.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfoMain_START.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfoMain_START.MaxSelectedDays = 1
        Me.UltraCalendarInfoMain_START.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.ForeColor = System.Drawing.Color.Gray
        Appearance19.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance19
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(11, 450)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance20
        Me.UltraButton_down.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_down.TabIndex = 28
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.ForeColor = System.Drawing.Color.Gray
        Appearance21.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance21
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(158, 450)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance22
        Me.UltraButton_up.Size = New System.Drawing.Size(140, 72)
        Me.UltraButton_up.TabIndex = 29
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.White
        Appearance23.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance23
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(460, 450)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance24
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_Cancel.TabIndex = 31
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance25
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(304, 450)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance26
        Me.UltraButton_OK.Size = New System.Drawing.Size(150, 72)
        Me.UltraButton_OK.TabIndex = 30
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat1_narucitelj
        '
        Me.lbl_stat1_narucitelj.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_narucitelj.Location = New System.Drawing.Point(12, 317)
        Me.lbl_stat1_narucitelj.Name = "lbl_stat1_narucitelj"
        Me.lbl_stat1_narucitelj.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_narucitelj.TabIndex = 17
        Me.lbl_stat1_narucitelj.Text = "x Osoba:"
        Me.lbl_stat1_narucitelj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_tvrtka
        '
        Me.lbl_stat1_tvrtka.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_tvrtka.Location = New System.Drawing.Point(12, 256)
        Me.lbl_stat1_tvrtka.Name = "lbl_stat1_tvrtka"
        Me.lbl_stat1_tvrtka.Size = New System.Drawing.Size(140, 31)
        Me.lbl_stat1_tvrtka.TabIndex = 12
        Me.lbl_stat1_tvrtka.Text = "x Tvrtka:"
        Me.lbl_stat1_tvrtka.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat1_djelatnik
        '
        Me.lbl_stat1_djelatnik.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_djelatnik.Location = New System.Drawing.Point(12, 194)
        Me.lbl_stat1_djelatnik.Name = "lbl_stat1_djelatnik"
        Me.lbl_stat1_djelatnik.Size = New System.Drawing.Size(140, 31)
        Me.lbl_stat1_djelatnik.TabIndex = 7
        Me.lbl_stat1_djelatnik.Text = "x Djelatnik:"
        Me.lbl_stat1_djelatnik.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_headline
        '
        Me.lbl_headline.Font = New System.Drawing.Font("Tahoma", 22.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_headline.Location = New System.Drawing.Point(9, 4)
        Me.lbl_headline.Name = "lbl_headline"
        Me.lbl_headline.Size = New System.Drawing.Size(598, 52)
        Me.lbl_headline.TabIndex = 0
        Me.lbl_headline.Text = "HEADLINE TEXT IS HERE"
        Me.lbl_headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_stat3_time
        '
        Me.lbl_stat3_time.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat3_time.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3_time.Location = New System.Drawing.Point(12, 116)
        Me.lbl_stat3_time.Name = "lbl_stat3_time"
        Me.lbl_stat3_time.Size = New System.Drawing.Size(139, 21)
        Me.lbl_stat3_time.TabIndex = 4
        Me.lbl_stat3_time.Text = "x Zavrsni dan:"
        Me.lbl_stat3_time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2_time
        '
        Me.lbl_stat2_time.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat2_time.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2_time.Location = New System.Drawing.Point(12, 77)
        Me.lbl_stat2_time.Name = "lbl_stat2_time"
        Me.lbl_stat2_time.Size = New System.Drawing.Size(139, 21)
        Me.lbl_stat2_time.TabIndex = 1
        Me.lbl_stat2_time.Text = "x Pocetni dan:"
        Me.lbl_stat2_time.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_djelatnik_ID
        '
        Me.lbl_djelatnik_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_djelatnik_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_djelatnik_ID.Location = New System.Drawing.Point(12, 226)
        Me.lbl_djelatnik_ID.Name = "lbl_djelatnik_ID"
        Me.lbl_djelatnik_ID.Size = New System.Drawing.Size(28, 21)
        Me.lbl_djelatnik_ID.TabIndex = 11
        Me.lbl_djelatnik_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_djelatnik_ID.Visible = False
        '
        'lbl_tvrtka_ID
        '
        Me.lbl_tvrtka_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_tvrtka_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_tvrtka_ID.Location = New System.Drawing.Point(12, 288)
        Me.lbl_tvrtka_ID.Name = "lbl_tvrtka_ID"
        Me.lbl_tvrtka_ID.Size = New System.Drawing.Size(28, 21)
        Me.lbl_tvrtka_ID.TabIndex = 16
        Me.lbl_tvrtka_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_tvrtka_ID.Visible = False
        '
        'lbl_narucitelj_ID
        '
        Me.lbl_narucitelj_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_narucitelj_ID.Location = New System.Drawing.Point(13, 342)
        Me.lbl_narucitelj_ID.Name = "lbl_narucitelj_ID"
        Me.lbl_narucitelj_ID.Size = New System.Drawing.Size(28, 21)
        Me.lbl_narucitelj_ID.TabIndex = 21
        Me.lbl_narucitelj_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_narucitelj_ID.Visible = False
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 477)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(619, 26)
        Me.lab_F_options_2.TabIndex = 27
        Me.lab_F_options_2.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 503)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(619, 26)
        Me.lab_F_options_1.TabIndex = 26
        Me.lab_F_options_1.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_status_CLEAR
        '
        Me.UltraButton_status_CLEAR.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_status_CLEAR.Appearance = Appearance27
        Me.UltraButton_status_CLEAR.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_status_CLEAR.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_status_CLEAR.Location = New System.Drawing.Point(530, 369)
        Me.UltraButton_status_CLEAR.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_status_CLEAR.Name = "UltraButton_status_CLEAR"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_status_CLEAR.PressedAppearance = Appearance28
        Me.UltraButton_status_CLEAR.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_status_CLEAR.TabIndex = 25
        Me.UltraButton_status_CLEAR.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_status_SELECT
        '
        Me.UltraButton_status_SELECT.AcceptsFocus = False
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance29.FontData.BoldAsString = "True"
        Appearance29.ForeColor = System.Drawing.Color.White
        Appearance29.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance29.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance29.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_status_SELECT.Appearance = Appearance29
        Me.UltraButton_status_SELECT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_status_SELECT.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_status_SELECT.Location = New System.Drawing.Point(446, 369)
        Me.UltraButton_status_SELECT.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_status_SELECT.Name = "UltraButton_status_SELECT"
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_status_SELECT.PressedAppearance = Appearance30
        Me.UltraButton_status_SELECT.Size = New System.Drawing.Size(80, 50)
        Me.UltraButton_status_SELECT.TabIndex = 24
        Me.UltraButton_status_SELECT.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_status
        '
        Me.txt_status.BackColor = System.Drawing.Color.White
        Me.txt_status.ForeColor = System.Drawing.Color.Black
        Me.txt_status.Location = New System.Drawing.Point(158, 380)
        Me.txt_status.MaxLength = 30
        Me.txt_status.Name = "txt_status"
        Me.txt_status.ReadOnly = True
        Me.txt_status.Size = New System.Drawing.Size(281, 30)
        Me.txt_status.TabIndex = 23
        '
        'lbl_stat1_status
        '
        Me.lbl_stat1_status.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1_status.Location = New System.Drawing.Point(12, 379)
        Me.lbl_stat1_status.Name = "lbl_stat1_status"
        Me.lbl_stat1_status.Size = New System.Drawing.Size(141, 31)
        Me.lbl_stat1_status.TabIndex = 22
        Me.lbl_stat1_status.Text = "x Status:"
        Me.lbl_stat1_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_status_ID
        '
        Me.lbl_status_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_status_ID.Location = New System.Drawing.Point(13, 410)
        Me.lbl_status_ID.Name = "lbl_status_ID"
        Me.lbl_status_ID.Size = New System.Drawing.Size(28, 21)
        Me.lbl_status_ID.TabIndex = 32
        Me.lbl_status_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_status_ID.Visible = False
        '
        'frm_Manag_PONUDA_Query
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(618, 533)
        Me.Controls.Add(Me.lbl_status_ID)
        Me.Controls.Add(Me.UltraButton_status_CLEAR)
        Me.Controls.Add(Me.UltraButton_status_SELECT)
        Me.Controls.Add(Me.txt_status)
        Me.Controls.Add(Me.lbl_stat1_status)
        Me.Controls.Add(Me.UltraButton_Tvrtka_CLEAR)
        Me.Controls.Add(Me.UltraButton_Tvrtka_SELECT)
        Me.Controls.Add(Me.txt_tvrtka)
        Me.Controls.Add(Me.UltraButton_Osoba_CLEAR)
        Me.Controls.Add(Me.UltraButton_Osoba_SELECT)
        Me.Controls.Add(Me.txt_osoba)
        Me.Controls.Add(Me.UltraButton_Djelatnik_CLEAR)
        Me.Controls.Add(Me.UltraButton_Djelatnik_SELECT)
        Me.Controls.Add(Me.txt_djelatnik)
        Me.Controls.Add(Me.UltraButton_Date_End)
        Me.Controls.Add(Me.UltraCalCombo_Datum_END)
        Me.Controls.Add(Me.UltraButton_Date_Start)
        Me.Controls.Add(Me.UltraCalCombo_Datum_START)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_stat1_narucitelj)
        Me.Controls.Add(Me.lbl_stat1_tvrtka)
        Me.Controls.Add(Me.lbl_stat1_djelatnik)
        Me.Controls.Add(Me.lbl_headline)
        Me.Controls.Add(Me.lbl_stat3_time)
        Me.Controls.Add(Me.lbl_stat2_time)
        Me.Controls.Add(Me.lbl_djelatnik_ID)
        Me.Controls.Add(Me.lbl_tvrtka_ID)
        Me.Controls.Add(Me.lbl_narucitelj_ID)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Manag_PONUDA_Query"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Manag_PONUDA_Query"
        CType(Me.UltraCalCombo_Datum_END, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraCalCombo_Datum_START, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraButton_Tvrtka_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tvrtka_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_tvrtka As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton_Osoba_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Osoba_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_osoba As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton_Djelatnik_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Djelatnik_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_djelatnik As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton_Date_End As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_Datum_END As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraButton_Date_Start As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_Datum_START As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat1_narucitelj As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_tvrtka As System.Windows.Forms.Label
    Friend WithEvents lbl_stat1_djelatnik As System.Windows.Forms.Label
    Friend WithEvents lbl_headline As System.Windows.Forms.Label
    Friend WithEvents lbl_stat3_time As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2_time As System.Windows.Forms.Label
    Friend WithEvents lbl_djelatnik_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_tvrtka_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_narucitelj_ID As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarLookMain As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraCalendarInfoMain_START As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarInfoMain_END As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraButton_status_CLEAR As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_status_SELECT As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_status As System.Windows.Forms.TextBox
    Friend WithEvents lbl_stat1_status As System.Windows.Forms.Label
    Friend WithEvents lbl_status_ID As System.Windows.Forms.Label
End Class
