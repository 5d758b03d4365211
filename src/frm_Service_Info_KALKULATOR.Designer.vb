<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Info_KALKULATOR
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
        Me.lbl_operation = New System.Windows.Forms.Label()
        Me.txt_display = New System.Windows.Forms.TextBox()
        Me.Panel_Keys = New System.Windows.Forms.Panel()
        Me.UltraButton_Close = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lbl_operation
        '
        Me.lbl_operation.AutoEllipsis = True
        Me.lbl_operation.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_operation.Location = New System.Drawing.Point(10, 5)
        Me.lbl_operation.Name = "lbl_operation"
        Me.lbl_operation.Size = New System.Drawing.Size(384, 26)
        Me.lbl_operation.TabIndex = 0
        Me.lbl_operation.Text = ""
        Me.lbl_operation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_display
        '
        Me.txt_display.BackColor = System.Drawing.Color.White
        Me.txt_display.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_display.ForeColor = System.Drawing.Color.Black
        Me.txt_display.Location = New System.Drawing.Point(10, 32)
        Me.txt_display.Name = "txt_display"
        Me.txt_display.Size = New System.Drawing.Size(384, 46)
        Me.txt_display.TabIndex = 1
        Me.txt_display.ReadOnly = True
        Me.txt_display.TabStop = False
        Me.txt_display.Text = "0"
        Me.txt_display.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel_Keys
        '
        Me.Panel_Keys.Location = New System.Drawing.Point(10, 88)
        Me.Panel_Keys.Name = "Panel_Keys"
        Me.Panel_Keys.Size = New System.Drawing.Size(384, 380)
        Me.Panel_Keys.TabIndex = 2
        '
        'UltraButton_Close
        '
        Me.UltraButton_Close.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraButton_Close.Appearance = Appearance1
        Me.UltraButton_Close.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Close.Location = New System.Drawing.Point(10, 476)
        Me.UltraButton_Close.Name = "UltraButton_Close"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Close.PressedAppearance = Appearance2
        Me.UltraButton_Close.Size = New System.Drawing.Size(384, 64)
        Me.UltraButton_Close.TabIndex = 3
        Me.UltraButton_Close.Text = "ZATVORI"
        Me.UltraButton_Close.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Service_Info_KALKULATOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(404, 548)
        Me.Controls.Add(Me.UltraButton_Close)
        Me.Controls.Add(Me.Panel_Keys)
        Me.Controls.Add(Me.txt_display)
        Me.Controls.Add(Me.lbl_operation)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Info_KALKULATOR"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "x KALKULATOR"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_operation As System.Windows.Forms.Label
    Friend WithEvents txt_display As System.Windows.Forms.TextBox
    Friend WithEvents Panel_Keys As System.Windows.Forms.Panel
    Friend WithEvents UltraButton_Close As Infragistics.Win.Misc.UltraButton
End Class
