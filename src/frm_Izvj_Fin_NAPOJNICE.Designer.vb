<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Izvj_Fin_NAPOJNICE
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
        Me.lbl_main = New System.Windows.Forms.Label()
        Me.lbl_period = New System.Windows.Forms.Label()
        Me.Panel_Graph = New System.Windows.Forms.Panel()
        Me.ultraChart_po_placanjima = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.ultraChart_po_djelatnicima = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.rtxt_osnovno = New System.Windows.Forms.RichTextBox()
        Me.rtxt_detaljno = New System.Windows.Forms.RichTextBox()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_ukupno = New System.Windows.Forms.Label()
        Me.Panel_Bottom_Buttons = New System.Windows.Forms.Panel()
        Me.btn_graf_type = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Tisak = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.lab_F_options = New System.Windows.Forms.Label()
        Me.Panel_Graph.SuspendLayout()
        CType(Me.ultraChart_po_placanjima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraChart_po_djelatnicima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bottom_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_main
        '
        Me.lbl_main.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_main.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_main.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_main.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_main.Location = New System.Drawing.Point(2, 2)
        Me.lbl_main.Name = "lbl_main"
        Me.lbl_main.Size = New System.Drawing.Size(994, 40)
        Me.lbl_main.TabIndex = 0
        Me.lbl_main.Text = "x DNEVNO FINANCIJSKO IZVJESCE"
        '
        'lbl_period
        '
        Me.lbl_period.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_period.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_period.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_period.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_period.Location = New System.Drawing.Point(2, 43)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.Size = New System.Drawing.Size(994, 28)
        Me.lbl_period.TabIndex = 1
        Me.lbl_period.Text = "x ZA PERIOD OD 01.01.2024 DO 31.01.2024"
        '
        'Panel_Graph
        '
        Me.Panel_Graph.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Graph.Controls.Add(Me.ultraChart_po_placanjima)
        Me.Panel_Graph.Controls.Add(Me.ultraChart_po_djelatnicima)
        Me.Panel_Graph.Location = New System.Drawing.Point(0, 75)
        Me.Panel_Graph.Name = "Panel_Graph"
        Me.Panel_Graph.Size = New System.Drawing.Size(289, 556)
        Me.Panel_Graph.TabIndex = 2
        '
        'ultraChart_po_placanjima
        '
        Me.ultraChart_po_placanjima.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ultraChart_po_placanjima.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraChart_po_placanjima.BackColor = System.Drawing.Color.Black
        Me.ultraChart_po_placanjima.Border.Thickness = 0
        Me.ultraChart_po_placanjima.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.ultraChart_po_placanjima.Location = New System.Drawing.Point(2, 2)
        Me.ultraChart_po_placanjima.Name = "ultraChart_po_placanjima"
        Me.ultraChart_po_placanjima.Size = New System.Drawing.Size(285, 274)
        Me.ultraChart_po_placanjima.TabIndex = 3
        '
        'ultraChart_po_djelatnicima
        '
        Me.ultraChart_po_djelatnicima.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ultraChart_po_djelatnicima.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraChart_po_djelatnicima.BackColor = System.Drawing.Color.Black
        Me.ultraChart_po_djelatnicima.Border.Thickness = 0
        Me.ultraChart_po_djelatnicima.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.ultraChart_po_djelatnicima.Location = New System.Drawing.Point(2, 280)
        Me.ultraChart_po_djelatnicima.Name = "ultraChart_po_djelatnicima"
        Me.ultraChart_po_djelatnicima.Size = New System.Drawing.Size(285, 274)
        Me.ultraChart_po_djelatnicima.TabIndex = 4
        '
        'rtxt_osnovno
        '
        Me.rtxt_osnovno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtxt_osnovno.BackColor = System.Drawing.Color.Black
        Me.rtxt_osnovno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt_osnovno.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtxt_osnovno.ForeColor = System.Drawing.Color.PowderBlue
        Me.rtxt_osnovno.ReadOnly = True
        Me.rtxt_osnovno.Location = New System.Drawing.Point(292, 77)
        Me.rtxt_osnovno.Name = "rtxt_osnovno"
        Me.rtxt_osnovno.Size = New System.Drawing.Size(350, 500)
        Me.rtxt_osnovno.TabIndex = 5
        Me.rtxt_osnovno.Text = ""
        '
        'rtxt_detaljno
        '
        Me.rtxt_detaljno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxt_detaljno.BackColor = System.Drawing.Color.Black
        Me.rtxt_detaljno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxt_detaljno.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtxt_detaljno.ForeColor = System.Drawing.Color.PowderBlue
        Me.rtxt_detaljno.ReadOnly = True
        Me.rtxt_detaljno.Location = New System.Drawing.Point(646, 77)
        Me.rtxt_detaljno.Name = "rtxt_detaljno"
        Me.rtxt_detaljno.Size = New System.Drawing.Size(350, 500)
        Me.rtxt_detaljno.TabIndex = 6
        Me.rtxt_detaljno.Text = ""
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_stat_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_stat_1.Location = New System.Drawing.Point(292, 590)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(352, 30)
        Me.lbl_stat_1.TabIndex = 7
        Me.lbl_stat_1.Text = "x Ukupno:"
        '
        'lbl_ukupno
        '
        Me.lbl_ukupno.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ukupno.AutoEllipsis = True
        Me.lbl_ukupno.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_ukupno.ForeColor = System.Drawing.Color.White
        Me.lbl_ukupno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_ukupno.Location = New System.Drawing.Point(644, 590)
        Me.lbl_ukupno.Name = "lbl_ukupno"
        Me.lbl_ukupno.Size = New System.Drawing.Size(352, 30)
        Me.lbl_ukupno.TabIndex = 8
        Me.lbl_ukupno.Text = "x 0,00"
        '
        'Panel_Bottom_Buttons
        '
        Me.Panel_Bottom_Buttons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.btn_graf_type)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_down)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_up)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Tisak)
        Me.Panel_Bottom_Buttons.Controls.Add(Me.UltraButton_Cancel)
        Me.Panel_Bottom_Buttons.Location = New System.Drawing.Point(9, 638)
        Me.Panel_Bottom_Buttons.Name = "Panel_Bottom_Buttons"
        Me.Panel_Bottom_Buttons.Size = New System.Drawing.Size(982, 82)
        Me.Panel_Bottom_Buttons.TabIndex = 9
        '
        'btn_graf_type
        '
        Me.btn_graf_type.AcceptsFocus = False
        Me.btn_graf_type.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.btn_graf_type.Location = New System.Drawing.Point(0, 3)
        Me.btn_graf_type.Name = "btn_graf_type"
        Me.btn_graf_type.Size = New System.Drawing.Size(193, 72)
        Me.btn_graf_type.TabIndex = 10
        Me.btn_graf_type.Text = "x Tip grafa"
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_down.Location = New System.Drawing.Point(197, 3)
        Me.UltraButton_down.Name = "UltraButton_down"
        Me.UltraButton_down.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_down.TabIndex = 11
        Me.UltraButton_down.Text = "Dolje"
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_up.Location = New System.Drawing.Point(394, 3)
        Me.UltraButton_up.Name = "UltraButton_up"
        Me.UltraButton_up.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_up.TabIndex = 12
        Me.UltraButton_up.Text = "Gore"
        '
        'UltraButton_Tisak
        '
        Me.UltraButton_Tisak.AcceptsFocus = False
        Me.UltraButton_Tisak.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_Tisak.Location = New System.Drawing.Point(591, 3)
        Me.UltraButton_Tisak.Name = "UltraButton_Tisak"
        Me.UltraButton_Tisak.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_Tisak.TabIndex = 13
        Me.UltraButton_Tisak.Text = "x Tisak"
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(788, 3)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(193, 72)
        Me.UltraButton_Cancel.TabIndex = 14
        Me.UltraButton_Cancel.Text = "Izlaz"
        '
        'lab_F_options
        '
        Me.lab_F_options.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lab_F_options.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lab_F_options.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lab_F_options.Location = New System.Drawing.Point(0, 694)
        Me.lab_F_options.Name = "lab_F_options"
        Me.lab_F_options.Size = New System.Drawing.Size(1000, 26)
        Me.lab_F_options.TabIndex = 15
        Me.lab_F_options.Text = "x F7 - Tisak    ESC - Izlaz"
        '
        'frm_Izvj_Fin_NAPOJNICE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.lbl_main)
        Me.Controls.Add(Me.lbl_period)
        Me.Controls.Add(Me.Panel_Graph)
        Me.Controls.Add(Me.rtxt_osnovno)
        Me.Controls.Add(Me.rtxt_detaljno)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_ukupno)
        Me.Controls.Add(Me.Panel_Bottom_Buttons)
        Me.Controls.Add(Me.lab_F_options)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Izvj_Fin_NAPOJNICE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Izvj_Fin_NAPOJNICE"
        Me.Panel_Bottom_Buttons.ResumeLayout(False)
        CType(Me.ultraChart_po_djelatnicima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraChart_po_placanjima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Graph.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_main As System.Windows.Forms.Label
    Friend WithEvents lbl_period As System.Windows.Forms.Label
    Friend WithEvents Panel_Graph As System.Windows.Forms.Panel
    Friend WithEvents ultraChart_po_placanjima As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents ultraChart_po_djelatnicima As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents rtxt_osnovno As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxt_detaljno As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ukupno As System.Windows.Forms.Label
    Friend WithEvents Panel_Bottom_Buttons As System.Windows.Forms.Panel
    Friend WithEvents btn_graf_type As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Tisak As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lab_F_options As System.Windows.Forms.Label
End Class
