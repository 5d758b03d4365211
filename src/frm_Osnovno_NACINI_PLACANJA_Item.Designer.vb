<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Osnovno_NACINI_PLACANJA_Item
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
        Me.lbl_stat1 = New System.Windows.Forms.Label()
        Me.txt_name = New System.Windows.Forms.TextBox()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.lbl_stat2 = New System.Windows.Forms.Label()
        Me.txt_kategorija = New System.Windows.Forms.TextBox()
        Me.lbl_kategorija = New System.Windows.Forms.Label()
        Me.UltraButton_Kategorija_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_stat3 = New System.Windows.Forms.Label()
        Me.txt_provizija = New System.Windows.Forms.TextBox()
        Me.lbl_provizija = New System.Windows.Forms.Label()
        Me.lbl_stat4 = New System.Windows.Forms.Label()
        Me.txt_sort = New System.Windows.Forms.TextBox()
        Me.lbl_sort = New System.Windows.Forms.Label()
        Me.lbl_stat5 = New System.Windows.Forms.Label()
        Me.txt_index = New System.Windows.Forms.TextBox()
        Me.lbl_index = New System.Windows.Forms.Label()
        Me.lbl_stat6 = New System.Windows.Forms.Label()
        Me.txt_active = New System.Windows.Forms.TextBox()
        Me.lbl_active = New System.Windows.Forms.Label()
        Me.lbl_kategorija_ID = New System.Windows.Forms.Label()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lbl_stat1
        '
        Me.lbl_stat1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat1.Location = New System.Drawing.Point(12, 6)
        Me.lbl_stat1.Name = "lbl_stat1"
        Me.lbl_stat1.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat1.TabIndex = 0
        Me.lbl_stat1.Text = "x Naziv:"
        Me.lbl_stat1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_name
        '
        Me.txt_name.BackColor = System.Drawing.Color.White
        Me.txt_name.ForeColor = System.Drawing.Color.Black
        Me.txt_name.Location = New System.Drawing.Point(181, 7)
        Me.txt_name.MaxLength = 20
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(426, 30)
        Me.txt_name.TabIndex = 1
        Me.txt_name.Visible = False
        '
        'lbl_name
        '
        Me.lbl_name.AutoEllipsis = True
        Me.lbl_name.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_name.Location = New System.Drawing.Point(180, 6)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(434, 31)
        Me.lbl_name.TabIndex = 2
        Me.lbl_name.Text = "Text goes here"
        Me.lbl_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat2
        '
        Me.lbl_stat2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat2.Location = New System.Drawing.Point(12, 42)
        Me.lbl_stat2.Name = "lbl_stat2"
        Me.lbl_stat2.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat2.TabIndex = 3
        Me.lbl_stat2.Text = "x Kategorija:"
        Me.lbl_stat2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kategorija
        '
        Me.txt_kategorija.BackColor = System.Drawing.Color.White
        Me.txt_kategorija.ForeColor = System.Drawing.Color.Black
        Me.txt_kategorija.Location = New System.Drawing.Point(181, 43)
        Me.txt_kategorija.MaxLength = 50
        Me.txt_kategorija.Name = "txt_kategorija"
        Me.txt_kategorija.Size = New System.Drawing.Size(356, 30)
        Me.txt_kategorija.TabIndex = 4
        Me.txt_kategorija.Visible = False
        '
        'lbl_kategorija
        '
        Me.lbl_kategorija.AutoEllipsis = True
        Me.lbl_kategorija.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_kategorija.Location = New System.Drawing.Point(180, 42)
        Me.lbl_kategorija.Name = "lbl_kategorija"
        Me.lbl_kategorija.Size = New System.Drawing.Size(434, 31)
        Me.lbl_kategorija.TabIndex = 5
        Me.lbl_kategorija.Text = "Text goes here"
        Me.lbl_kategorija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraButton_Kategorija_Select
        '
        Me.UltraButton_Kategorija_Select.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Kategorija_Select.Appearance = Appearance1
        Me.UltraButton_Kategorija_Select.Location = New System.Drawing.Point(543, 41)
        Me.UltraButton_Kategorija_Select.Name = "UltraButton_Kategorija_Select"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Kategorija_Select.PressedAppearance = Appearance2
        Me.UltraButton_Kategorija_Select.ShowOutline = False
        Me.UltraButton_Kategorija_Select.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_Kategorija_Select.TabIndex = 6
        Me.UltraButton_Kategorija_Select.Text = "..."
        Me.UltraButton_Kategorija_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_stat3
        '
        Me.lbl_stat3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat3.Location = New System.Drawing.Point(12, 78)
        Me.lbl_stat3.Name = "lbl_stat3"
        Me.lbl_stat3.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat3.TabIndex = 7
        Me.lbl_stat3.Text = "x Provizija %:"
        Me.lbl_stat3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_provizija
        '
        Me.txt_provizija.BackColor = System.Drawing.Color.White
        Me.txt_provizija.ForeColor = System.Drawing.Color.Black
        Me.txt_provizija.Location = New System.Drawing.Point(181, 79)
        Me.txt_provizija.MaxLength = 10
        Me.txt_provizija.Name = "txt_provizija"
        Me.txt_provizija.Size = New System.Drawing.Size(426, 30)
        Me.txt_provizija.TabIndex = 8
        Me.txt_provizija.Visible = False
        '
        'lbl_provizija
        '
        Me.lbl_provizija.AutoEllipsis = True
        Me.lbl_provizija.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_provizija.Location = New System.Drawing.Point(180, 78)
        Me.lbl_provizija.Name = "lbl_provizija"
        Me.lbl_provizija.Size = New System.Drawing.Size(434, 31)
        Me.lbl_provizija.TabIndex = 9
        Me.lbl_provizija.Text = "Text goes here"
        Me.lbl_provizija.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat4
        '
        Me.lbl_stat4.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat4.Location = New System.Drawing.Point(12, 114)
        Me.lbl_stat4.Name = "lbl_stat4"
        Me.lbl_stat4.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat4.TabIndex = 10
        Me.lbl_stat4.Text = "x Redoslijed:"
        Me.lbl_stat4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_sort
        '
        Me.txt_sort.BackColor = System.Drawing.Color.White
        Me.txt_sort.ForeColor = System.Drawing.Color.Black
        Me.txt_sort.Location = New System.Drawing.Point(181, 115)
        Me.txt_sort.MaxLength = 5
        Me.txt_sort.Name = "txt_sort"
        Me.txt_sort.Size = New System.Drawing.Size(426, 30)
        Me.txt_sort.TabIndex = 11
        Me.txt_sort.Visible = False
        '
        'lbl_sort
        '
        Me.lbl_sort.AutoEllipsis = True
        Me.lbl_sort.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_sort.Location = New System.Drawing.Point(180, 114)
        Me.lbl_sort.Name = "lbl_sort"
        Me.lbl_sort.Size = New System.Drawing.Size(434, 31)
        Me.lbl_sort.TabIndex = 12
        Me.lbl_sort.Text = "Text goes here"
        Me.lbl_sort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat5
        '
        Me.lbl_stat5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat5.Location = New System.Drawing.Point(12, 150)
        Me.lbl_stat5.Name = "lbl_stat5"
        Me.lbl_stat5.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat5.TabIndex = 13
        Me.lbl_stat5.Text = "x Index:"
        Me.lbl_stat5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_index
        '
        Me.txt_index.BackColor = System.Drawing.Color.White
        Me.txt_index.ForeColor = System.Drawing.Color.Black
        Me.txt_index.Location = New System.Drawing.Point(181, 151)
        Me.txt_index.MaxLength = 5
        Me.txt_index.Name = "txt_index"
        Me.txt_index.Size = New System.Drawing.Size(426, 30)
        Me.txt_index.TabIndex = 14
        Me.txt_index.Visible = False
        '
        'lbl_index
        '
        Me.lbl_index.AutoEllipsis = True
        Me.lbl_index.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_index.Location = New System.Drawing.Point(180, 150)
        Me.lbl_index.Name = "lbl_index"
        Me.lbl_index.Size = New System.Drawing.Size(434, 31)
        Me.lbl_index.TabIndex = 15
        Me.lbl_index.Text = "Text goes here"
        Me.lbl_index.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat6
        '
        Me.lbl_stat6.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat6.Location = New System.Drawing.Point(12, 186)
        Me.lbl_stat6.Name = "lbl_stat6"
        Me.lbl_stat6.Size = New System.Drawing.Size(167, 31)
        Me.lbl_stat6.TabIndex = 16
        Me.lbl_stat6.Text = "x Aktivan (D/N):"
        Me.lbl_stat6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_active
        '
        Me.txt_active.BackColor = System.Drawing.Color.White
        Me.txt_active.ForeColor = System.Drawing.Color.Black
        Me.txt_active.Location = New System.Drawing.Point(181, 187)
        Me.txt_active.MaxLength = 1
        Me.txt_active.Name = "txt_active"
        Me.txt_active.Size = New System.Drawing.Size(426, 30)
        Me.txt_active.TabIndex = 17
        Me.txt_active.Visible = False
        '
        'lbl_active
        '
        Me.lbl_active.AutoEllipsis = True
        Me.lbl_active.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_active.Location = New System.Drawing.Point(180, 186)
        Me.lbl_active.Name = "lbl_active"
        Me.lbl_active.Size = New System.Drawing.Size(434, 31)
        Me.lbl_active.TabIndex = 18
        Me.lbl_active.Text = "Text goes here"
        Me.lbl_active.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_kategorija_ID
        '
        Me.lbl_kategorija_ID.Visible = False
        Me.lbl_kategorija_ID.Location = New System.Drawing.Point(0, 0)
        Me.lbl_kategorija_ID.Name = "lbl_kategorija_ID"
        Me.lbl_kategorija_ID.Size = New System.Drawing.Size(10, 10)
        Me.lbl_kategorija_ID.TabIndex = 19
        Me.lbl_kategorija_ID.Text = ""
        Me.lbl_kategorija_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 234)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(620, 26)
        Me.lab_F_options_1.TabIndex = 20
        Me.lab_F_options_1.Text = "x F9 - Spremi    ESC - Izlaz"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 260)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(620, 26)
        Me.lab_F_options_2.TabIndex = 21
        Me.lab_F_options_2.Text = "x F10 - Kalkulator    F11 - Kalendar"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Me.UltraButton_Keyboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.Appearance = Appearance3
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(7, 234)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance4
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_Keyboard.TabIndex = 22
        Me.UltraButton_Keyboard.Text = "ABC"
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.Appearance = Appearance5
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.Location = New System.Drawing.Point(129, 234)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance6
        Me.UltraButton_up.ShowOutline = False
        Me.UltraButton_up.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_up.TabIndex = 23
        Me.UltraButton_up.Text = "▲"
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.Appearance = Appearance7
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.Location = New System.Drawing.Point(251, 234)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance8
        Me.UltraButton_down.ShowOutline = False
        Me.UltraButton_down.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_down.TabIndex = 24
        Me.UltraButton_down.Text = "▼"
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Me.UltraButton_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.Appearance = Appearance9
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.Location = New System.Drawing.Point(375, 234)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance10
        Me.UltraButton_OK.ShowOutline = False
        Me.UltraButton_OK.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_OK.TabIndex = 25
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.Appearance = Appearance11
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(497, 234)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance12
        Me.UltraButton_Cancel.ShowOutline = False
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(116, 72)
        Me.UltraButton_Cancel.TabIndex = 26
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Osnovno_NACINI_PLACANJA_Item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(618, 314)
        Me.Controls.Add(Me.lbl_stat1)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.lbl_stat2)
        Me.Controls.Add(Me.txt_kategorija)
        Me.Controls.Add(Me.lbl_kategorija)
        Me.Controls.Add(Me.UltraButton_Kategorija_Select)
        Me.Controls.Add(Me.lbl_stat3)
        Me.Controls.Add(Me.txt_provizija)
        Me.Controls.Add(Me.lbl_provizija)
        Me.Controls.Add(Me.lbl_stat4)
        Me.Controls.Add(Me.txt_sort)
        Me.Controls.Add(Me.lbl_sort)
        Me.Controls.Add(Me.lbl_stat5)
        Me.Controls.Add(Me.txt_index)
        Me.Controls.Add(Me.lbl_index)
        Me.Controls.Add(Me.lbl_stat6)
        Me.Controls.Add(Me.txt_active)
        Me.Controls.Add(Me.lbl_active)
        Me.Controls.Add(Me.lbl_kategorija_ID)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Osnovno_NACINI_PLACANJA_Item"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NAČIN PLAĆANJA"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_stat1 As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents lbl_stat2 As System.Windows.Forms.Label
    Friend WithEvents txt_kategorija As System.Windows.Forms.TextBox
    Friend WithEvents lbl_kategorija As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Kategorija_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_stat3 As System.Windows.Forms.Label
    Friend WithEvents txt_provizija As System.Windows.Forms.TextBox
    Friend WithEvents lbl_provizija As System.Windows.Forms.Label
    Friend WithEvents lbl_stat4 As System.Windows.Forms.Label
    Friend WithEvents txt_sort As System.Windows.Forms.TextBox
    Friend WithEvents lbl_sort As System.Windows.Forms.Label
    Friend WithEvents lbl_stat5 As System.Windows.Forms.Label
    Friend WithEvents txt_index As System.Windows.Forms.TextBox
    Friend WithEvents lbl_index As System.Windows.Forms.Label
    Friend WithEvents lbl_stat6 As System.Windows.Forms.Label
    Friend WithEvents txt_active As System.Windows.Forms.TextBox
    Friend WithEvents lbl_active As System.Windows.Forms.Label
    Friend WithEvents lbl_kategorija_ID As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
End Class
