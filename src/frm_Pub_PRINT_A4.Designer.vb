<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pub_PRINT_A4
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ReportViewer_Main = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.UltraPanel_Buttons = New Infragistics.Win.Misc.UltraPanel()
        Me.btn_print = New Infragistics.Win.Misc.UltraButton()
        Me.btn_pdf = New Infragistics.Win.Misc.UltraButton()
        Me.btn_excel = New Infragistics.Win.Misc.UltraButton()
        Me.btn_exit = New Infragistics.Win.Misc.UltraButton()
        Me.UltraPanel_Buttons.ClientArea.SuspendLayout()
        Me.UltraPanel_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReportViewer_Main
        '
        Me.ReportViewer_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer_Main.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer_Main.Name = "ReportViewer_Main"
        Me.ReportViewer_Main.Size = New System.Drawing.Size(1000, 660)
        Me.ReportViewer_Main.TabIndex = 0
        '
        'UltraPanel_Buttons
        '
        Me.UltraPanel_Buttons.ClientArea.Controls.Add(Me.btn_print)
        Me.UltraPanel_Buttons.ClientArea.Controls.Add(Me.btn_pdf)
        Me.UltraPanel_Buttons.ClientArea.Controls.Add(Me.btn_excel)
        Me.UltraPanel_Buttons.ClientArea.Controls.Add(Me.btn_exit)
        Me.UltraPanel_Buttons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraPanel_Buttons.Location = New System.Drawing.Point(0, 660)
        Me.UltraPanel_Buttons.Name = "UltraPanel_Buttons"
        Me.UltraPanel_Buttons.Size = New System.Drawing.Size(1000, 70)
        Me.UltraPanel_Buttons.TabIndex = 1
        '
        'btn_print
        '
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.TextHAlignAsString = "Center"
        Me.btn_print.Appearance = Appearance1
        Me.btn_print.Location = New System.Drawing.Point(5, 5)
        Me.btn_print.Name = "btn_print"
        Me.btn_print.Size = New System.Drawing.Size(240, 60)
        Me.btn_print.TabIndex = 1
        Me.btn_print.Text = "x Ispis na A4 pisac"
        Me.btn_print.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_pdf
        '
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.TextHAlignAsString = "Center"
        Me.btn_pdf.Appearance = Appearance2
        Me.btn_pdf.Location = New System.Drawing.Point(250, 5)
        Me.btn_pdf.Name = "btn_pdf"
        Me.btn_pdf.Size = New System.Drawing.Size(240, 60)
        Me.btn_pdf.TabIndex = 2
        Me.btn_pdf.Text = "x PDF dokument"
        Me.btn_pdf.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_excel
        '
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.TextHAlignAsString = "Center"
        Me.btn_excel.Appearance = Appearance3
        Me.btn_excel.Location = New System.Drawing.Point(495, 5)
        Me.btn_excel.Name = "btn_excel"
        Me.btn_excel.Size = New System.Drawing.Size(240, 60)
        Me.btn_excel.TabIndex = 3
        Me.btn_excel.Text = "x Excel dokument"
        Me.btn_excel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_exit
        '
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.TextHAlignAsString = "Center"
        Me.btn_exit.Appearance = Appearance4
        Me.btn_exit.Location = New System.Drawing.Point(755, 5)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(240, 60)
        Me.btn_exit.TabIndex = 4
        Me.btn_exit.Text = "x Izlaz"
        Me.btn_exit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Pub_PRINT_A4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 730)
        Me.Controls.Add(Me.ReportViewer_Main)
        Me.Controls.Add(Me.UltraPanel_Buttons)
        Me.KeyPreview = True
        Me.Name = "frm_Pub_PRINT_A4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pub_PRINT_A4"
        Me.UltraPanel_Buttons.ClientArea.ResumeLayout(False)
        Me.UltraPanel_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer_Main As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents UltraPanel_Buttons As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btn_print As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_pdf As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_excel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_exit As Infragistics.Win.Misc.UltraButton
End Class
