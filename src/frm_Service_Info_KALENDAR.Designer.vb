<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Info_KALENDAR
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lbl_today = New System.Windows.Forms.Label()
        Me.UltraMonthViewMulti_Main = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti()
        Me.UltraButton_Close = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lbl_today
        '
        Me.lbl_today.AutoEllipsis = True
        Me.lbl_today.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_today.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_today.Location = New System.Drawing.Point(10, 5)
        Me.lbl_today.Name = "lbl_today"
        Me.lbl_today.Size = New System.Drawing.Size(580, 40)
        Me.lbl_today.TabIndex = 0
        Me.lbl_today.Text = "x DANAS"
        Me.lbl_today.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraMonthViewMulti_Main
        '
        Me.UltraMonthViewMulti_Main.Location = New System.Drawing.Point(20, 55)
        Me.UltraMonthViewMulti_Main.Name = "UltraMonthViewMulti_Main"
        Me.UltraMonthViewMulti_Main.Size = New System.Drawing.Size(560, 190)
        Me.UltraMonthViewMulti_Main.TabIndex = 1
        '
        'UltraButton_Close
        '
        Me.UltraButton_Close.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraButton_Close.Appearance = Appearance1
        Me.UltraButton_Close.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Close.Location = New System.Drawing.Point(10, 258)
        Me.UltraButton_Close.Name = "UltraButton_Close"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Close.PressedAppearance = Appearance2
        Me.UltraButton_Close.Size = New System.Drawing.Size(580, 64)
        Me.UltraButton_Close.TabIndex = 2
        Me.UltraButton_Close.Text = "ZATVORI"
        Me.UltraButton_Close.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Service_Info_KALENDAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(600, 330)
        Me.Controls.Add(Me.UltraButton_Close)
        Me.Controls.Add(Me.UltraMonthViewMulti_Main)
        Me.Controls.Add(Me.lbl_today)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Info_KALENDAR"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x KALENDAR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_today As System.Windows.Forms.Label
    Friend WithEvents UltraMonthViewMulti_Main As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents UltraButton_Close As Infragistics.Win.Misc.UltraButton
End Class
