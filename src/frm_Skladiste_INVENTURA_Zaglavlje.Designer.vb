<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Skladiste_INVENTURA_Zaglavlje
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_INVENTURA_Zaglavlje))
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
        Dim DateButton2 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraButton_Select_DatumInv = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_DatumInventure = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfo_MAIN = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLookMain = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.lbl_Stat_1 = New System.Windows.Forms.Label()
        Me.lbl_Stat_3 = New System.Windows.Forms.Label()
        Me.txt_napomena = New System.Windows.Forms.TextBox()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_Stat_4 = New System.Windows.Forms.Label()
        Me.UltraButton_Minute_MINUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Minute_PLUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Hour_MINUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Hour_PLUS = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_separator = New System.Windows.Forms.Label()
        Me.txt_hour = New System.Windows.Forms.TextBox()
        Me.txt_minute = New System.Windows.Forms.TextBox()
        CType(Me.UltraCalCombo_DatumInventure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraButton_Select_DatumInv
        '
        Me.UltraButton_Select_DatumInv.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_DatumInv.Appearance = Appearance1
        Me.UltraButton_Select_DatumInv.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_DatumInv.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_DatumInv.Location = New System.Drawing.Point(458, 80)
        Me.UltraButton_Select_DatumInv.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_DatumInv.Name = "UltraButton_Select_DatumInv"
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_DatumInv.PressedAppearance = Appearance13
        Me.UltraButton_Select_DatumInv.Size = New System.Drawing.Size(70, 50)
        Me.UltraButton_Select_DatumInv.TabIndex = 3
        Me.UltraButton_Select_DatumInv.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_DatumInventure
        '
        Me.UltraCalCombo_DatumInventure.AllowNull = False
        Me.UltraCalCombo_DatumInventure.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.UltraCalCombo_DatumInventure.CalendarInfo = Me.UltraCalendarInfo_MAIN
        Me.UltraCalCombo_DatumInventure.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_DatumInventure.DateButtons.Add(DateButton1)
        Me.UltraCalCombo_DatumInventure.DateButtons.Add(DateButton2)
        Me.UltraCalCombo_DatumInventure.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_DatumInventure.Location = New System.Drawing.Point(180, 91)
        Me.UltraCalCombo_DatumInventure.Name = "UltraCalCombo_DatumInventure"
        Me.UltraCalCombo_DatumInventure.NonAutoSizeHeight = 30
        Me.UltraCalCombo_DatumInventure.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_DatumInventure.Size = New System.Drawing.Size(260, 30)
        Me.UltraCalCombo_DatumInventure.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_DatumInventure.TabIndex = 2
        Me.UltraCalCombo_DatumInventure.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_DatumInventure.Value = New Date(2011, 9, 6, 0, 0, 0, 0)
        '
        'UltraCalendarInfo_MAIN
        '
        Me.UltraCalendarInfo_MAIN.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfo_MAIN.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfo_MAIN.MaxSelectedDays = 1
        Me.UltraCalendarInfo_MAIN.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraCalendarLookMain
        '
        Appearance2.BackGradientStyle = CType(5, Infragistics.Win.GradientStyle)
        Me.UltraCalendarLookMain.MonthAppearance = Appearance2
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraCalendarLookMain.MonthHeaderAppearance = Appearance3
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(12, 90)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_1.TabIndex = 1
        Me.lbl_Stat_1.Text = "xDatum inventure:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(12, 240)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(194, 31)
        Me.lbl_Stat_3.TabIndex = 12
        Me.lbl_Stat_3.Text = "x Napomena:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_napomena
        '
        Me.txt_napomena.BackColor = System.Drawing.Color.White
        Me.txt_napomena.ForeColor = System.Drawing.Color.Black
        Me.txt_napomena.Location = New System.Drawing.Point(11, 274)
        Me.txt_napomena.MaxLength = 70
        Me.txt_napomena.Name = "txt_napomena"
        Me.txt_napomena.Size = New System.Drawing.Size(534, 30)
        Me.txt_napomena.TabIndex = 13
        Me.txt_napomena.Text = "Napomena goes here"
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.ForeColor = System.Drawing.Color.Gray
        Appearance4.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance4.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance4.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance4
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(118, 328)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance5
        Me.UltraButton_down.Size = New System.Drawing.Size(104, 72)
        Me.UltraButton_down.TabIndex = 17
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.ForeColor = System.Drawing.Color.Gray
        Appearance6.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance6.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance6
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(228, 328)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance7
        Me.UltraButton_up.Size = New System.Drawing.Size(104, 72)
        Me.UltraButton_up.TabIndex = 18
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.ForeColor = System.Drawing.Color.Gray
        Appearance8.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance8
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(8, 328)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance9
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(104, 72)
        Me.UltraButton_Keyboard.TabIndex = 16
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.ForeColor = System.Drawing.Color.White
        Appearance10.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance10
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(448, 328)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance11
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(104, 72)
        Me.UltraButton_Cancel.TabIndex = 20
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.FontData.BoldAsString = "True"
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance12.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance12.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance12
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(338, 328)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance14
        Me.UltraButton_OK.Size = New System.Drawing.Size(104, 72)
        Me.UltraButton_OK.TabIndex = 19
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 382)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(561, 26)
        Me.lbl_F_options_2.TabIndex = 14
        Me.lbl_F_options_2.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 356)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(561, 26)
        Me.lbl_F_options_1.TabIndex = 15
        Me.lbl_F_options_1.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(10, 9)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(538, 51)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x ZAGLAVLJE INVENTURE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(12, 174)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(212, 31)
        Me.lbl_Stat_4.TabIndex = 4
        Me.lbl_Stat_4.Text = "xVrijeme inventure:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Minute_MINUS
        '
        Me.UltraButton_Minute_MINUS.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_MINUS.Appearance = Appearance15
        Me.UltraButton_Minute_MINUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Minute_MINUS.Location = New System.Drawing.Point(464, 188)
        Me.UltraButton_Minute_MINUS.Name = "UltraButton_Minute_MINUS"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_MINUS.PressedAppearance = Appearance16
        Me.UltraButton_Minute_MINUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Minute_MINUS.TabIndex = 11
        Me.UltraButton_Minute_MINUS.Text = "-"
        Me.UltraButton_Minute_MINUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Minute_PLUS
        '
        Me.UltraButton_Minute_PLUS.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_PLUS.Appearance = Appearance17
        Me.UltraButton_Minute_PLUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Minute_PLUS.Location = New System.Drawing.Point(464, 152)
        Me.UltraButton_Minute_PLUS.Name = "UltraButton_Minute_PLUS"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Minute_PLUS.PressedAppearance = Appearance18
        Me.UltraButton_Minute_PLUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Minute_PLUS.TabIndex = 10
        Me.UltraButton_Minute_PLUS.Text = "+"
        Me.UltraButton_Minute_PLUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Hour_MINUS
        '
        Me.UltraButton_Hour_MINUS.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_MINUS.Appearance = Appearance19
        Me.UltraButton_Hour_MINUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Hour_MINUS.Location = New System.Drawing.Point(230, 188)
        Me.UltraButton_Hour_MINUS.Name = "UltraButton_Hour_MINUS"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_MINUS.PressedAppearance = Appearance20
        Me.UltraButton_Hour_MINUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Hour_MINUS.TabIndex = 6
        Me.UltraButton_Hour_MINUS.Text = "-"
        Me.UltraButton_Hour_MINUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Hour_PLUS
        '
        Me.UltraButton_Hour_PLUS.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_PLUS.Appearance = Appearance21
        Me.UltraButton_Hour_PLUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Hour_PLUS.Location = New System.Drawing.Point(230, 152)
        Me.UltraButton_Hour_PLUS.Name = "UltraButton_Hour_PLUS"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Hour_PLUS.PressedAppearance = Appearance22
        Me.UltraButton_Hour_PLUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Hour_PLUS.TabIndex = 5
        Me.UltraButton_Hour_PLUS.Text = "+"
        Me.UltraButton_Hour_PLUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_separator
        '
        Me.lbl_separator.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_separator.Location = New System.Drawing.Point(365, 162)
        Me.lbl_separator.Name = "lbl_separator"
        Me.lbl_separator.Size = New System.Drawing.Size(30, 46)
        Me.lbl_separator.TabIndex = 8
        Me.lbl_separator.Text = ":"
        Me.lbl_separator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hour
        '
        Me.txt_hour.BackColor = System.Drawing.Color.White
        Me.txt_hour.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_hour.ForeColor = System.Drawing.Color.Black
        Me.txt_hour.Location = New System.Drawing.Point(300, 162)
        Me.txt_hour.MaxLength = 2
        Me.txt_hour.Name = "txt_hour"
        Me.txt_hour.Size = New System.Drawing.Size(59, 46)
        Me.txt_hour.TabIndex = 7
        Me.txt_hour.Text = "23"
        '
        'txt_minute
        '
        Me.txt_minute.BackColor = System.Drawing.Color.White
        Me.txt_minute.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_minute.ForeColor = System.Drawing.Color.Black
        Me.txt_minute.Location = New System.Drawing.Point(401, 162)
        Me.txt_minute.MaxLength = 2
        Me.txt_minute.Name = "txt_minute"
        Me.txt_minute.Size = New System.Drawing.Size(57, 46)
        Me.txt_minute.TabIndex = 9
        Me.txt_minute.Text = "45"
        '
        'frm_Skladiste_INVENTURA_Zaglavlje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(559, 408)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.UltraButton_Minute_MINUS)
        Me.Controls.Add(Me.UltraButton_Minute_PLUS)
        Me.Controls.Add(Me.UltraButton_Hour_MINUS)
        Me.Controls.Add(Me.UltraButton_Hour_PLUS)
        Me.Controls.Add(Me.lbl_separator)
        Me.Controls.Add(Me.txt_hour)
        Me.Controls.Add(Me.txt_minute)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.txt_napomena)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.UltraButton_Select_DatumInv)
        Me.Controls.Add(Me.UltraCalCombo_DatumInventure)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_INVENTURA_Zaglavlje"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_INVENTURA_Zaglavlje"
        CType(Me.UltraCalCombo_DatumInventure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraButton_Select_DatumInv As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_DatumInventure As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents txt_napomena As System.Windows.Forms.TextBox
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarInfo_MAIN As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLookMain As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Minute_MINUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Minute_PLUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Hour_MINUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Hour_PLUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_separator As System.Windows.Forms.Label
    Friend WithEvents txt_hour As System.Windows.Forms.TextBox
    Friend WithEvents txt_minute As System.Windows.Forms.TextBox
End Class
