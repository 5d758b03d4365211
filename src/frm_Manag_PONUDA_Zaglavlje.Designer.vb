<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Manag_PONUDA_Zaglavlje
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Manag_PONUDA_Zaglavlje))
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraCalDateButton1 As Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton = New Infragistics.Win.UltraWinSchedule.CalendarCombo.DateButton
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraButton_Select_Kreator_Clear = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Select_Kreator = New Infragistics.Win.Misc.UltraButton
        Me.txt_kreator = New System.Windows.Forms.TextBox
        Me.lbl_Stat_4 = New System.Windows.Forms.Label
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton
        Me.lbl_F_options_2 = New System.Windows.Forms.Label
        Me.lbl_F_options_1 = New System.Windows.Forms.Label
        Me.UltraButton_Select_Kupac_Clear = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Select_Kupac = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Select_Datum = New Infragistics.Win.Misc.UltraButton
        Me.UltraCalCombo_Datum = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
        Me.UltraCalendarInfoMain = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.UltraCalendarLookMain = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.lbl_main = New System.Windows.Forms.Label
        Me.lbl_Stat_3 = New System.Windows.Forms.Label
        Me.txt_kupac = New System.Windows.Forms.TextBox
        Me.txt_broj_ponude = New System.Windows.Forms.TextBox
        Me.lbl_Stat_1 = New System.Windows.Forms.Label
        Me.lbl_Stat_2 = New System.Windows.Forms.Label
        Me.txt_napomena = New System.Windows.Forms.TextBox
        Me.lbl_Stat_5 = New System.Windows.Forms.Label
        Me.UltraButton_Select_Osoba_Clear = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton_Select_Osoba = New Infragistics.Win.Misc.UltraButton
        Me.txt_osoba = New System.Windows.Forms.TextBox
        Me.lbl_Stat_6 = New System.Windows.Forms.Label
        Me.txt_status = New System.Windows.Forms.TextBox
        Me.lbl_Stat_7 = New System.Windows.Forms.Label
        Me.UltraButton_Select_Status = New Infragistics.Win.Misc.UltraButton
        CType(Me.UltraCalCombo_Datum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraButton_Select_Kreator_Clear
        '
        Me.UltraButton_Select_Kreator_Clear.AcceptsFocus = False
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.FontData.BoldAsString = "True"
        Appearance25.ForeColor = System.Drawing.Color.White
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance25.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Kreator_Clear.Appearance = Appearance25
        Me.UltraButton_Select_Kreator_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Kreator_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Kreator_Clear.Location = New System.Drawing.Point(595, 300)
        Me.UltraButton_Select_Kreator_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Kreator_Clear.Name = "UltraButton_Select_Kreator_Clear"
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Kreator_Clear.PressedAppearance = Appearance26
        Me.UltraButton_Select_Kreator_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Kreator_Clear.TabIndex = 17
        Me.UltraButton_Select_Kreator_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_Kreator
        '
        Me.UltraButton_Select_Kreator.AcceptsFocus = False
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.FontData.BoldAsString = "True"
        Appearance27.ForeColor = System.Drawing.Color.White
        Appearance27.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance27.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Kreator.Appearance = Appearance27
        Me.UltraButton_Select_Kreator.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Kreator.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Kreator.Location = New System.Drawing.Point(527, 300)
        Me.UltraButton_Select_Kreator.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Kreator.Name = "UltraButton_Select_Kreator"
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Kreator.PressedAppearance = Appearance28
        Me.UltraButton_Select_Kreator.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Kreator.TabIndex = 16
        Me.UltraButton_Select_Kreator.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_kreator
        '
        Me.txt_kreator.AcceptsReturn = True
        Me.txt_kreator.BackColor = System.Drawing.Color.White
        Me.txt_kreator.ForeColor = System.Drawing.Color.Black
        Me.txt_kreator.Location = New System.Drawing.Point(196, 301)
        Me.txt_kreator.MaxLength = 50
        Me.txt_kreator.Name = "txt_kreator"
        Me.txt_kreator.ReadOnly = True
        Me.txt_kreator.Size = New System.Drawing.Size(321, 30)
        Me.txt_kreator.TabIndex = 15
        '
        'lbl_Stat_4
        '
        Me.lbl_Stat_4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_4.Location = New System.Drawing.Point(13, 300)
        Me.lbl_Stat_4.Name = "lbl_Stat_4"
        Me.lbl_Stat_4.Size = New System.Drawing.Size(177, 31)
        Me.lbl_Stat_4.TabIndex = 14
        Me.lbl_Stat_4.Text = "x Ponudu kreirao:"
        Me.lbl_Stat_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.ForeColor = System.Drawing.Color.Gray
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance13
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(140, 464)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance14
        Me.UltraButton_down.Size = New System.Drawing.Size(126, 72)
        Me.UltraButton_down.TabIndex = 26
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
        Me.UltraButton_up.Location = New System.Drawing.Point(272, 464)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance16
        Me.UltraButton_up.Size = New System.Drawing.Size(126, 72)
        Me.UltraButton_up.TabIndex = 27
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
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(8, 464)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance18
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(126, 72)
        Me.UltraButton_Keyboard.TabIndex = 25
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
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(536, 464)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance20
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(126, 72)
        Me.UltraButton_Cancel.TabIndex = 29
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
        Me.UltraButton_OK.Location = New System.Drawing.Point(404, 464)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance22
        Me.UltraButton_OK.Size = New System.Drawing.Size(126, 72)
        Me.UltraButton_OK.TabIndex = 28
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 516)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(668, 26)
        Me.lbl_F_options_2.TabIndex = 24
        Me.lbl_F_options_2.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 490)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(668, 26)
        Me.lbl_F_options_1.TabIndex = 23
        Me.lbl_F_options_1.Text = "x ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Select_Kupac_Clear
        '
        Me.UltraButton_Select_Kupac_Clear.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Kupac_Clear.Appearance = Appearance1
        Me.UltraButton_Select_Kupac_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Kupac_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Kupac_Clear.Location = New System.Drawing.Point(595, 200)
        Me.UltraButton_Select_Kupac_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Kupac_Clear.Name = "UltraButton_Select_Kupac_Clear"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Kupac_Clear.PressedAppearance = Appearance2
        Me.UltraButton_Select_Kupac_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Kupac_Clear.TabIndex = 9
        Me.UltraButton_Select_Kupac_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_Kupac
        '
        Me.UltraButton_Select_Kupac.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.FontData.BoldAsString = "True"
        Appearance7.ForeColor = System.Drawing.Color.White
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Kupac.Appearance = Appearance7
        Me.UltraButton_Select_Kupac.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Kupac.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Kupac.Location = New System.Drawing.Point(527, 200)
        Me.UltraButton_Select_Kupac.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Kupac.Name = "UltraButton_Select_Kupac"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Kupac.PressedAppearance = Appearance8
        Me.UltraButton_Select_Kupac.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Kupac.TabIndex = 8
        Me.UltraButton_Select_Kupac.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_Datum
        '
        Me.UltraButton_Select_Datum.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "True"
        Appearance5.ForeColor = System.Drawing.Color.White
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Datum.Appearance = Appearance5
        Me.UltraButton_Select_Datum.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Datum.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Datum.Location = New System.Drawing.Point(527, 150)
        Me.UltraButton_Select_Datum.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Datum.Name = "UltraButton_Select_Datum"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Datum.PressedAppearance = Appearance6
        Me.UltraButton_Select_Datum.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Datum.TabIndex = 5
        Me.UltraButton_Select_Datum.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraCalCombo_Datum
        '
        Me.UltraCalCombo_Datum.AllowNull = False
        Me.UltraCalCombo_Datum.ButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
        Me.UltraCalCombo_Datum.CalendarInfo = Me.UltraCalendarInfoMain
        Me.UltraCalCombo_Datum.CalendarLook = Me.UltraCalendarLookMain
        Me.UltraCalCombo_Datum.DateButtons.Add(UltraCalDateButton1)
        Me.UltraCalCombo_Datum.Format = "dd.MM.yyyy"
        Me.UltraCalCombo_Datum.Location = New System.Drawing.Point(241, 151)
        Me.UltraCalCombo_Datum.Name = "UltraCalCombo_Datum"
        Me.UltraCalCombo_Datum.NonAutoSizeHeight = 30
        Me.UltraCalCombo_Datum.NullDateLabel = "nedefinirano"
        Me.UltraCalCombo_Datum.Size = New System.Drawing.Size(276, 30)
        Me.UltraCalCombo_Datum.SpinButtonIncrementValue = 0
        Me.UltraCalCombo_Datum.TabIndex = 4
        Me.UltraCalCombo_Datum.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraCalCombo_Datum.Value = New Date(2010, 10, 13, 0, 0, 0, 0)
        '
        'UltraCalendarInfoMain
        '
        Me.UltraCalendarInfoMain.MaxAlternateSelectedDays = 1
        Me.UltraCalendarInfoMain.MaxDate = New Date(3000, 12, 31, 0, 0, 0, 0)
        Me.UltraCalendarInfoMain.MaxSelectedDays = 1
        Me.UltraCalendarInfoMain.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'UltraCalendarLookMain
        '
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraCalendarLookMain.MonthAppearance = Appearance3
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraCalendarLookMain.MonthHeaderAppearance = Appearance4
        '
        'lbl_main
        '
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.Location = New System.Drawing.Point(8, 7)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(648, 62)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x OSNOVNI PODACI PONUDE"
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Stat_3
        '
        Me.lbl_Stat_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_3.Location = New System.Drawing.Point(13, 149)
        Me.lbl_Stat_3.Name = "lbl_Stat_3"
        Me.lbl_Stat_3.Size = New System.Drawing.Size(222, 31)
        Me.lbl_Stat_3.TabIndex = 3
        Me.lbl_Stat_3.Text = "x Nadnevak ponude:"
        Me.lbl_Stat_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kupac
        '
        Me.txt_kupac.AcceptsReturn = True
        Me.txt_kupac.BackColor = System.Drawing.Color.White
        Me.txt_kupac.ForeColor = System.Drawing.Color.Black
        Me.txt_kupac.Location = New System.Drawing.Point(140, 201)
        Me.txt_kupac.MaxLength = 50
        Me.txt_kupac.Name = "txt_kupac"
        Me.txt_kupac.ReadOnly = True
        Me.txt_kupac.Size = New System.Drawing.Size(377, 30)
        Me.txt_kupac.TabIndex = 7
        '
        'txt_broj_ponude
        '
        Me.txt_broj_ponude.BackColor = System.Drawing.Color.White
        Me.txt_broj_ponude.ForeColor = System.Drawing.Color.Black
        Me.txt_broj_ponude.Location = New System.Drawing.Point(181, 93)
        Me.txt_broj_ponude.MaxLength = 25
        Me.txt_broj_ponude.Name = "txt_broj_ponude"
        Me.txt_broj_ponude.Size = New System.Drawing.Size(334, 30)
        Me.txt_broj_ponude.TabIndex = 2
        '
        'lbl_Stat_1
        '
        Me.lbl_Stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_1.Location = New System.Drawing.Point(13, 93)
        Me.lbl_Stat_1.Name = "lbl_Stat_1"
        Me.lbl_Stat_1.Size = New System.Drawing.Size(167, 31)
        Me.lbl_Stat_1.TabIndex = 1
        Me.lbl_Stat_1.Text = "xBroj ponude:"
        Me.lbl_Stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stat_2
        '
        Me.lbl_Stat_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_2.Location = New System.Drawing.Point(14, 200)
        Me.lbl_Stat_2.Name = "lbl_Stat_2"
        Me.lbl_Stat_2.Size = New System.Drawing.Size(120, 31)
        Me.lbl_Stat_2.TabIndex = 6
        Me.lbl_Stat_2.Text = "X Kupac:"
        Me.lbl_Stat_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_napomena
        '
        Me.txt_napomena.BackColor = System.Drawing.Color.White
        Me.txt_napomena.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_napomena.ForeColor = System.Drawing.Color.Black
        Me.txt_napomena.Location = New System.Drawing.Point(126, 414)
        Me.txt_napomena.MaxLength = 200
        Me.txt_napomena.Multiline = True
        Me.txt_napomena.Name = "txt_napomena"
        Me.txt_napomena.Size = New System.Drawing.Size(464, 42)
        Me.txt_napomena.TabIndex = 22
        '
        'lbl_Stat_5
        '
        Me.lbl_Stat_5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_Stat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_5.Location = New System.Drawing.Point(14, 409)
        Me.lbl_Stat_5.Name = "lbl_Stat_5"
        Me.lbl_Stat_5.Size = New System.Drawing.Size(109, 31)
        Me.lbl_Stat_5.TabIndex = 21
        Me.lbl_Stat_5.Text = "x Napomena:"
        Me.lbl_Stat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Select_Osoba_Clear
        '
        Me.UltraButton_Select_Osoba_Clear.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Osoba_Clear.Appearance = Appearance11
        Me.UltraButton_Select_Osoba_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Osoba_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Osoba_Clear.Location = New System.Drawing.Point(595, 250)
        Me.UltraButton_Select_Osoba_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Osoba_Clear.Name = "UltraButton_Select_Osoba_Clear"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Osoba_Clear.PressedAppearance = Appearance12
        Me.UltraButton_Select_Osoba_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Osoba_Clear.TabIndex = 13
        Me.UltraButton_Select_Osoba_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Select_Osoba
        '
        Me.UltraButton_Select_Osoba.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.White
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Osoba.Appearance = Appearance9
        Me.UltraButton_Select_Osoba.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Osoba.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Osoba.Location = New System.Drawing.Point(527, 250)
        Me.UltraButton_Select_Osoba.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Osoba.Name = "UltraButton_Select_Osoba"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Osoba.PressedAppearance = Appearance10
        Me.UltraButton_Select_Osoba.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Osoba.TabIndex = 12
        Me.UltraButton_Select_Osoba.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'txt_osoba
        '
        Me.txt_osoba.AcceptsReturn = True
        Me.txt_osoba.BackColor = System.Drawing.Color.White
        Me.txt_osoba.ForeColor = System.Drawing.Color.Black
        Me.txt_osoba.Location = New System.Drawing.Point(140, 251)
        Me.txt_osoba.MaxLength = 50
        Me.txt_osoba.Name = "txt_osoba"
        Me.txt_osoba.ReadOnly = True
        Me.txt_osoba.Size = New System.Drawing.Size(377, 30)
        Me.txt_osoba.TabIndex = 11
        '
        'lbl_Stat_6
        '
        Me.lbl_Stat_6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_6.Location = New System.Drawing.Point(14, 250)
        Me.lbl_Stat_6.Name = "lbl_Stat_6"
        Me.lbl_Stat_6.Size = New System.Drawing.Size(120, 31)
        Me.lbl_Stat_6.TabIndex = 10
        Me.lbl_Stat_6.Text = "X Osoba:"
        Me.lbl_Stat_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_status
        '
        Me.txt_status.AcceptsReturn = True
        Me.txt_status.BackColor = System.Drawing.Color.White
        Me.txt_status.ForeColor = System.Drawing.Color.Black
        Me.txt_status.Location = New System.Drawing.Point(140, 358)
        Me.txt_status.MaxLength = 50
        Me.txt_status.Name = "txt_status"
        Me.txt_status.ReadOnly = True
        Me.txt_status.Size = New System.Drawing.Size(377, 30)
        Me.txt_status.TabIndex = 19
        '
        'lbl_Stat_7
        '
        Me.lbl_Stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_Stat_7.Location = New System.Drawing.Point(13, 357)
        Me.lbl_Stat_7.Name = "lbl_Stat_7"
        Me.lbl_Stat_7.Size = New System.Drawing.Size(121, 31)
        Me.lbl_Stat_7.TabIndex = 18
        Me.lbl_Stat_7.Text = "x Status:"
        Me.lbl_Stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Select_Status
        '
        Me.UltraButton_Select_Status.AcceptsFocus = False
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.FontData.BoldAsString = "True"
        Appearance23.ForeColor = System.Drawing.Color.White
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Select_Status.Appearance = Appearance23
        Me.UltraButton_Select_Status.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Select_Status.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_Select_Status.Location = New System.Drawing.Point(527, 357)
        Me.UltraButton_Select_Status.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Select_Status.Name = "UltraButton_Select_Status"
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Select_Status.PressedAppearance = Appearance24
        Me.UltraButton_Select_Status.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Select_Status.TabIndex = 20
        Me.UltraButton_Select_Status.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Manag_PONUDA_Zaglavlje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(668, 542)
        Me.Controls.Add(Me.UltraButton_Select_Status)
        Me.Controls.Add(Me.txt_status)
        Me.Controls.Add(Me.lbl_Stat_7)
        Me.Controls.Add(Me.UltraButton_Select_Osoba_Clear)
        Me.Controls.Add(Me.UltraButton_Select_Osoba)
        Me.Controls.Add(Me.txt_osoba)
        Me.Controls.Add(Me.lbl_Stat_6)
        Me.Controls.Add(Me.UltraButton_Select_Kreator_Clear)
        Me.Controls.Add(Me.UltraButton_Select_Kreator)
        Me.Controls.Add(Me.txt_kreator)
        Me.Controls.Add(Me.lbl_Stat_4)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.UltraButton_Select_Kupac_Clear)
        Me.Controls.Add(Me.UltraButton_Select_Kupac)
        Me.Controls.Add(Me.UltraButton_Select_Datum)
        Me.Controls.Add(Me.UltraCalCombo_Datum)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_Stat_3)
        Me.Controls.Add(Me.txt_kupac)
        Me.Controls.Add(Me.txt_broj_ponude)
        Me.Controls.Add(Me.lbl_Stat_1)
        Me.Controls.Add(Me.lbl_Stat_2)
        Me.Controls.Add(Me.txt_napomena)
        Me.Controls.Add(Me.lbl_Stat_5)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Manag_PONUDA_Zaglavlje"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Manag_PONUDA_Zaglavlje"
        CType(Me.UltraCalCombo_Datum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraButton_Select_Kreator_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_Kreator As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_kreator As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_4 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Select_Kupac_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_Kupac As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_Datum As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraCalCombo_Datum As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_3 As System.Windows.Forms.Label
    Friend WithEvents txt_kupac As System.Windows.Forms.TextBox
    Friend WithEvents txt_broj_ponude As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Stat_2 As System.Windows.Forms.Label
    Friend WithEvents txt_napomena As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_5 As System.Windows.Forms.Label
    Friend WithEvents UltraCalendarInfoMain As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents UltraCalendarLookMain As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraButton_Select_Osoba_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Select_Osoba As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txt_osoba As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_6 As System.Windows.Forms.Label
    Friend WithEvents txt_status As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Stat_7 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Select_Status As Infragistics.Win.Misc.UltraButton
End Class
