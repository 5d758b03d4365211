<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Skladiste_IZDATNICA_Zaglavlje
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_IZDATNICA_Zaglavlje))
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
        Dim DateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton()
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
        Me.lbl_Stat_4 = New System.Windows.Forms.Label()
        Me.txt_opis = New System.Windows.Forms.TextBox()
        Me.lbl_Stat_5 = New System.Windows.Forms.Label()
        Me.txt_napomena = New System.Windows.Forms.TextBox()
        Me.txt_mjesto_otpreme = New System.Windows.Forms.TextBox()
        Me.lbl_Stat_1 = New System.Windows.Forms.Label()
        Me.lbl_Stat_2 = New System.Windows.Forms.Label()
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Select_Nadnevak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraCalCombo_Datum = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.UltraCalendarInfo_Main = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLookMain = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.lbl_Stat_3 = New System.Windows.Forms.Label()
        Me.UltraButton_Select_MjOtpreme = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Select_Nadnevak_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Select_MjOtpreme_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_Stat_6 = New System.Windows.Forms.Label()
        Me.UltraButton_Minute_MINUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Minute_PLUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Hour_MINUS = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Hour_PLUS = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_separator_start = New System.Windows.Forms.Label()
        Me.txt_hour = New System.Windows.Forms.TextBox()
        Me.txt_minute = New System.Windows.Forms.TextBox()
        Me.txt_sys_broj = New System.Windows.Forms.TextBox()
        CType(Me.UltraCalCombo_Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(12, 333)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(157, 31)
        Me.lbl_Stat_4.TabIndex = 19
        Me.lbl_Stat_4.Text = "xOpis izdatnice:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_opis
        '
        Me.txt_opis.BackColor = System.Drawing.Color.White
        Me.txt_opis.ForeColor = System.Drawing.Color.Black
        Me.txt_opis.Location = New System.Drawing.Point(12, 364)
        Me.txt_opis.MaxLength = 50
        Me.txt_opis.Name = "txt_opis"
        Me.txt_opis.Size = New System.Drawing.Size(524, 30)
        Me.txt_opis.TabIndex = 20
        '
        'lbl_Stat_5
        '
        Me.lbl_Stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_5.Location = New System.Drawing.Point(12, 401)
        Me.lbl_Stat_5.Name = "lbl_Stat_5"
        Me.lbl_Stat_5.Size = New System.Drawing.Size(157, 31)
        Me.lbl_Stat_5.TabIndex = 21
        Me.lbl_Stat_5.Text = "xNapomena:"
        Me.lbl_Stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_napomena
        '
        Me.txt_napomena.BackColor = System.Drawing.Color.White
        Me.txt_napomena.ForeColor = System.Drawing.Color.Black
        Me.txt_napomena.Location = New System.Drawing.Point(13, 432)
        Me.txt_napomena.MaxLength = 50
        Me.txt_napomena.Name = "txt_napomena"
        Me.txt_napomena.Size = New System.Drawing.Size(523, 30)
        Me.txt_napomena.TabIndex = 22
        '
        'txt_mjesto_otpreme
        '
        Me.txt_mjesto_otpreme.AcceptsReturn = True
        Me.txt_mjesto_otpreme.BackColor = System.Drawing.Color.White
        Me.txt_mjesto_otpreme.ForeColor = System.Drawing.Color.Black
        Me.txt_mjesto_otpreme.Location = New System.Drawing.Point(12, 146)
        Me.txt_mjesto_otpreme.MaxLength = 50
        Me.txt_mjesto_otpreme.Name = "txt_mjesto_otpreme"
        Me.txt_mjesto_otpreme.ReadOnly = True
        Me.txt_mjesto_otpreme.Size = New System.Drawing.Size(384, 30)
        Me.txt_mjesto_otpreme.TabIndex = 4
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(12, 76)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(157, 31)
        Me.lbl_Stat_1.TabIndex = 1
        Me.lbl_Stat_1.Text = "xBroj izdatnice:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(12, 114)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(384, 31)
        Me.lbl_Stat_2.TabIndex = 3
        Me.lbl_Stat_2.Text = "xMjesto otpreme:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(4, 4)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(537, 63)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x OSNOVNI PODACI IZDATNICE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.Gray
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance1
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(115, 473)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_down.PressedAppearance = Appearance2
        Me.UltraButton_down.Size = New System.Drawing.Size(102, 72)
        Me.UltraButton_down.TabIndex = 26
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance3.ForeColor = System.Drawing.Color.Gray
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance3
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(223, 473)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_up.PressedAppearance = Appearance4
        Me.UltraButton_up.Size = New System.Drawing.Size(102, 72)
        Me.UltraButton_up.TabIndex = 27
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance5
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(8, 473)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Keyboard.PressedAppearance = Appearance6
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(102, 72)
        Me.UltraButton_Keyboard.TabIndex = 25
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance7
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(439, 473)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Cancel.PressedAppearance = Appearance8
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(102, 72)
        Me.UltraButton_Cancel.TabIndex = 29
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance9
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(331, 473)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_OK.PressedAppearance = Appearance10
        Me.UltraButton_OK.Size = New System.Drawing.Size(102, 72)
        Me.UltraButton_OK.TabIndex = 28
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(1, 525)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(550, 26)
        Me.lbl_F_options_2.TabIndex = 23
        Me.lbl_F_options_2.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Select_Nadnevak
        '
        Me.UltraButton_Select_Nadnevak.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Nadnevak.Appearance = Appearance11
        Me.UltraButton_Select_Nadnevak.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Nadnevak.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Nadnevak.Location = New System.Drawing.Point(404, 192)
        Me.UltraButton_Select_Nadnevak.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Nadnevak.Name = "UltraButton_Select_Nadnevak"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Select_Nadnevak.PressedAppearance = Appearance12
        Me.UltraButton_Select_Nadnevak.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Nadnevak.TabIndex = 9
        Me.UltraButton_Select_Nadnevak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_Datum
        '
        Me.UltraCalCombo_Datum.ButtonStyle = Infragistics.Win.UIElementButtonStyle.OfficeXPToolbarButton
        Me.UltraCalCombo_Datum.CalendarInfo = Me.UltraCalendarInfo_Main
        Me.UltraCalCombo_Datum.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_Datum.DateButtons.Add(DateButton1)
        Me.UltraCalCombo_Datum.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_Datum.Location = New System.Drawing.Point(203, 193)
        Me.UltraCalCombo_Datum.Name = "UltraCalCombo_Datum"
        Me.UltraCalCombo_Datum.NonAutoSizeHeight = 30
        Me.UltraCalCombo_Datum.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_Datum.Size = New System.Drawing.Size(193, 30)
        Me.UltraCalCombo_Datum.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_Datum.TabIndex = 8
        Me.UltraCalCombo_Datum.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_Datum.Value = CType(resources.GetObject("UltraCalCombo_Datum.Value"), Object)
        '
        'UltraCalendarInfo_Main
        '
        Me.UltraCalendarInfo_Main.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfo_Main.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfo_Main.MaxSelectedDays = 1
        Me.UltraCalendarInfo_Main.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraCalendarLookMain
        '
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.UltraCalendarLookMain.MonthAppearance = Appearance13
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraCalendarLookMain.MonthHeaderAppearance = Appearance14
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(12, 193)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(190, 31)
        Me.lbl_Stat_3.TabIndex = 7
        Me.lbl_Stat_3.Text = "xNadnevak izdatnice:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Select_MjOtpreme
        '
        Me.UltraButton_Select_MjOtpreme.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_MjOtpreme.Appearance = Appearance15
        Me.UltraButton_Select_MjOtpreme.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_MjOtpreme.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_MjOtpreme.Location = New System.Drawing.Point(404, 145)
        Me.UltraButton_Select_MjOtpreme.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_MjOtpreme.Name = "UltraButton_Select_MjOtpreme"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Select_MjOtpreme.PressedAppearance = Appearance16
        Me.UltraButton_Select_MjOtpreme.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_MjOtpreme.TabIndex = 5
        Me.UltraButton_Select_MjOtpreme.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_Nadnevak_Clear
        '
        Me.UltraButton_Select_Nadnevak_Clear.AcceptsFocus = False
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance17.FontData.BoldAsString = "True"
        Appearance17.ForeColor = System.Drawing.Color.White
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Nadnevak_Clear.Appearance = Appearance17
        Me.UltraButton_Select_Nadnevak_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Nadnevak_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Nadnevak_Clear.Location = New System.Drawing.Point(473, 192)
        Me.UltraButton_Select_Nadnevak_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Nadnevak_Clear.Name = "UltraButton_Select_Nadnevak_Clear"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Select_Nadnevak_Clear.PressedAppearance = Appearance18
        Me.UltraButton_Select_Nadnevak_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Nadnevak_Clear.TabIndex = 10
        Me.UltraButton_Select_Nadnevak_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_MjOtpreme_Clear
        '
        Me.UltraButton_Select_MjOtpreme_Clear.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_MjOtpreme_Clear.Appearance = Appearance19
        Me.UltraButton_Select_MjOtpreme_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_MjOtpreme_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_MjOtpreme_Clear.Location = New System.Drawing.Point(473, 145)
        Me.UltraButton_Select_MjOtpreme_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_MjOtpreme_Clear.Name = "UltraButton_Select_MjOtpreme_Clear"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Select_MjOtpreme_Clear.PressedAppearance = Appearance20
        Me.UltraButton_Select_MjOtpreme_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_MjOtpreme_Clear.TabIndex = 6
        Me.UltraButton_Select_MjOtpreme_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 499)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(550, 26)
        Me.lbl_F_options_1.TabIndex = 24
        Me.lbl_F_options_1.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Stat_6
        '
        Me.lbl_Stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_6.Location = New System.Drawing.Point(11, 265)
        Me.lbl_Stat_6.Name = "lbl_Stat_6"
        Me.lbl_Stat_6.Size = New System.Drawing.Size(221, 31)
        Me.lbl_Stat_6.TabIndex = 11
        Me.lbl_Stat_6.Text = "xVrijeme izdatnice:"
        Me.lbl_Stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Minute_MINUS
        '
        Me.UltraButton_Minute_MINUS.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Minute_MINUS.Appearance = Appearance21
        Me.UltraButton_Minute_MINUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Minute_MINUS.Location = New System.Drawing.Point(472, 279)
        Me.UltraButton_Minute_MINUS.Name = "UltraButton_Minute_MINUS"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Minute_MINUS.PressedAppearance = Appearance22
        Me.UltraButton_Minute_MINUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Minute_MINUS.TabIndex = 18
        Me.UltraButton_Minute_MINUS.Text = "-"
        Me.UltraButton_Minute_MINUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Minute_PLUS
        '
        Me.UltraButton_Minute_PLUS.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Minute_PLUS.Appearance = Appearance23
        Me.UltraButton_Minute_PLUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Minute_PLUS.Location = New System.Drawing.Point(472, 243)
        Me.UltraButton_Minute_PLUS.Name = "UltraButton_Minute_PLUS"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Minute_PLUS.PressedAppearance = Appearance24
        Me.UltraButton_Minute_PLUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Minute_PLUS.TabIndex = 17
        Me.UltraButton_Minute_PLUS.Text = "+"
        Me.UltraButton_Minute_PLUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Hour_MINUS
        '
        Me.UltraButton_Hour_MINUS.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Hour_MINUS.Appearance = Appearance25
        Me.UltraButton_Hour_MINUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UltraButton_Hour_MINUS.Location = New System.Drawing.Point(238, 279)
        Me.UltraButton_Hour_MINUS.Name = "UltraButton_Hour_MINUS"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Hour_MINUS.PressedAppearance = Appearance26
        Me.UltraButton_Hour_MINUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Hour_MINUS.TabIndex = 13
        Me.UltraButton_Hour_MINUS.Text = "-"
        Me.UltraButton_Hour_MINUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Hour_PLUS
        '
        Me.UltraButton_Hour_PLUS.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Hour_PLUS.Appearance = Appearance27
        Me.UltraButton_Hour_PLUS.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Hour_PLUS.Location = New System.Drawing.Point(238, 243)
        Me.UltraButton_Hour_PLUS.Name = "UltraButton_Hour_PLUS"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraButton_Hour_PLUS.PressedAppearance = Appearance28
        Me.UltraButton_Hour_PLUS.Size = New System.Drawing.Size(64, 30)
        Me.UltraButton_Hour_PLUS.TabIndex = 12
        Me.UltraButton_Hour_PLUS.Text = "+"
        Me.UltraButton_Hour_PLUS.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_separator_start
        '
        Me.lbl_separator_start.Font = New System.Drawing.Font("Tahoma", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_separator_start.Location = New System.Drawing.Point(373, 253)
        Me.lbl_separator_start.Name = "lbl_separator_start"
        Me.lbl_separator_start.Size = New System.Drawing.Size(30, 46)
        Me.lbl_separator_start.TabIndex = 15
        Me.lbl_separator_start.Text = ":"
        Me.lbl_separator_start.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_hour
        '
        Me.txt_hour.BackColor = System.Drawing.Color.White
        Me.txt_hour.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_hour.ForeColor = System.Drawing.Color.Black
        Me.txt_hour.Location = New System.Drawing.Point(308, 253)
        Me.txt_hour.MaxLength = 2
        Me.txt_hour.Name = "txt_hour"
        Me.txt_hour.Size = New System.Drawing.Size(59, 46)
        Me.txt_hour.TabIndex = 14
        Me.txt_hour.Text = "23"
        '
        'txt_minute
        '
        Me.txt_minute.BackColor = System.Drawing.Color.White
        Me.txt_minute.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_minute.ForeColor = System.Drawing.Color.Black
        Me.txt_minute.Location = New System.Drawing.Point(409, 253)
        Me.txt_minute.MaxLength = 2
        Me.txt_minute.Name = "txt_minute"
        Me.txt_minute.Size = New System.Drawing.Size(57, 46)
        Me.txt_minute.TabIndex = 16
        Me.txt_minute.Text = "45"
        '
        'txt_sys_broj
        '
        Me.txt_sys_broj.BackColor = System.Drawing.Color.White
        Me.txt_sys_broj.ForeColor = System.Drawing.Color.Black
        Me.txt_sys_broj.Location = New System.Drawing.Point(174, 77)
        Me.txt_sys_broj.MaxLength = 10
        Me.txt_sys_broj.Name = "txt_sys_broj"
        Me.txt_sys_broj.Size = New System.Drawing.Size(141, 30)
        Me.txt_sys_broj.TabIndex = 2
        '
        'frm_Skladiste_IZDATNICA_Zaglavlje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(548, 552)
        Me.Controls.Add(Me.txt_sys_broj)
        Me.Controls.Add(Me.lbl_Stat_6)
        Me.Controls.Add(Me.UltraButton_Minute_MINUS)
        Me.Controls.Add(Me.UltraButton_Minute_PLUS)
        Me.Controls.Add(Me.UltraButton_Hour_MINUS)
        Me.Controls.Add(Me.UltraButton_Hour_PLUS)
        Me.Controls.Add(Me.lbl_separator_start)
        Me.Controls.Add(Me.txt_hour)
        Me.Controls.Add(Me.txt_minute)
        Me.Controls.Add(Me.UltraButton_Select_MjOtpreme_Clear)
        Me.Controls.Add(Me.UltraButton_Select_Nadnevak_Clear)
        Me.Controls.Add(Me.UltraButton_Select_MjOtpreme)
        Me.Controls.Add(Me.UltraButton_Select_Nadnevak)
        Me.Controls.Add(Me.UltraCalCombo_Datum)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.txt_opis)
        Me.Controls.Add(Me.lbl_Stat_5)
        Me.Controls.Add(Me.txt_napomena)
        Me.Controls.Add(Me.txt_mjesto_otpreme)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_IZDATNICA_Zaglavlje"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_IZDATNICA_Zaglavlje"
        CType(Me.UltraCalCombo_Datum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents txt_opis As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_5 As System.Windows.Forms.Label
    Friend WithEvents txt_napomena As System.Windows.Forms.TextBox
    Friend WithEvents txt_mjesto_otpreme As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Select_Nadnevak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_Datum As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Select_MjOtpreme As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_Nadnevak_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_MjOtpreme_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarInfo_Main As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLookMain As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents lbl_Stat_6 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Minute_MINUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Minute_PLUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Hour_MINUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Hour_PLUS As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_separator_start As System.Windows.Forms.Label
    Friend WithEvents txt_hour As System.Windows.Forms.TextBox
    Friend WithEvents txt_minute As System.Windows.Forms.TextBox
    Friend WithEvents txt_sys_broj As System.Windows.Forms.TextBox
End Class
