Imports System.IO

''' <summary>
''' Pregled A4 izvjestaja prije ispisa. Pozivatelj zove StartPrint(objekt, indeks) pa ShowDialog; forma puni
''' LocalReport preglednika kroz CreateLocalReport i prikazuje stranice, a gumbi ih salju na pisac (dijalog
''' ispisa), u PDF ili Excel datoteku.
''' </summary>
Public Class frm_Pub_PRINT_A4

    ''' <summary>
    ''' Set only by StartPrint and passed on to CreateLocalReport together with PrintDataObj.
    ''' </summary>
    Private Var_PrintIndex As mod_CONSTANTS.Enum_PrintIndex
    Private PrintDataObj As Object

    ''' <summary>
    ''' Only texts and skin are set here; no report exists until StartPrint is called.
    ''' </summary>
    Public Sub New()
        Try
            InitializeComponent()
            SetAllStaticStrings()
            Display_GUI()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4545000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>Puni izvjestaj za zadani indeks; stranice se iscrtavaju kad se forma otvori.</summary>
    Public Sub StartPrint(ByVal PrintObj As Object, ByVal PrintIndex As mod_CONSTANTS.Enum_PrintIndex)
        ' StartPrint must run before ShowDialog, because Shown renders whatever LocalReport holds
        ' at that moment. Errors are only logged as 4545001, and the form then opens on an empty
        ' report.
        Try
            PrintDataObj = PrintObj
            Var_PrintIndex = PrintIndex
            CreateLocalReport(ReportViewer_Main.LocalReport, PrintDataObj, Var_PrintIndex)
            ' The caption is taken from DisplayName after CreateLocalReport has filled the report.
            Me.Text = ReportViewer_Main.LocalReport.DisplayName
        Catch ex As Exception
            mod_log_ErrorFileWrite("4545001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_PRINT_A4_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The Finally block restores the cursor whether rendering succeeds or fails.
            ReportViewer_Main.RefreshReport()
        Catch ex As Exception
            ' Izvjestaj koji se ne moze iscrtati (npr. nema definicije) javlja se korisniku i zapisuje.
            mod_log_ErrorFileWrite("4545002" & vbNewLine & ex.ToString)
            ' The error is shown over the preview and the preview form stays open.
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Try
            Me.btn_print.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_A4
            Me.btn_pdf.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_PDF
            Me.btn_excel.Text = mod_LANGUAGE.frm_PrintSel_Btn_Print_ESCEL
            Me.btn_exit.Text = mod_LANGUAGE.str_Btn_ODUSTANI
        Catch ex As Exception
            mod_log_ErrorFileWrite("4545003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            Me.UltraPanel_Buttons.Appearance.BackColor = mod_STARTUP.ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_print)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_pdf)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_excel)
            SET_GUI_FORMS_ULTRA_BUTTON(Me.btn_exit)
        Catch ex As Exception
            mod_log_ErrorFileWrite("4545004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Pub_PRINT_A4_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Close on a modal form ends ShowDialog with DialogResult Cancel, the same as the ODUSTANI
        ' button.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btn_print_Click(sender As Object, e As EventArgs) Handles btn_print.Click
        Try
            ' Opens the viewer's own print dialog; errors are logged as 4545005 and shown just as
            ' in Shown.
            ReportViewer_Main.PrintDialog()
        Catch ex As Exception
            mod_log_ErrorFileWrite("4545005" & vbNewLine & ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
        End Try
    End Sub

    Private Sub btn_pdf_Click(sender As Object, e As EventArgs) Handles btn_pdf.Click
        ' "PDF" and "EXCEL" are the format names that LocalReport.Render takes; the extension only
        ' names the file and sets the dialog filter.
        SpremiDatoteku("PDF", "pdf")
    End Sub

    Private Sub btn_excel_Click(sender As Object, e As EventArgs) Handles btn_excel.Click
        SpremiDatoteku("EXCEL", "xls")
    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        Me.Close()
    End Sub

    ''' <summary>Iscrtava izvjestaj u zadanom formatu i sprema ga u datoteku koju korisnik odabere.</summary>
    Private Sub SpremiDatoteku(ByVal Format As String, ByVal Extension As String)
        Try
            Dim dlgSave As New SaveFileDialog
            dlgSave.DefaultExt = "." & Extension
            dlgSave.Filter = Extension & " Files|*." & Extension
            ' The default name is the report's DisplayName plus the extension, for example
            ' "Report.pdf", passed through mod_public_Check_And_CorrectFileName before the dialog
            ' opens.
            dlgSave.FileName = mod_public_Check_And_CorrectFileName(ReportViewer_Main.LocalReport.DisplayName & "." & Extension)
            ' Cancelling the dialog or leaving the name empty returns without writing a file or
            ' showing a message.
            If dlgSave.ShowDialog() <> DialogResult.OK OrElse dlgSave.FileName = "" Then Exit Sub
            ' Render returns the whole document as one byte array; WriteAllBytes then creates the
            ' file or overwrites an existing one.
            File.WriteAllBytes(dlgSave.FileName, ReportViewer_Main.LocalReport.Render(Format))
            ' Only "PDF" selects the PDF text; every other format, which here is only "EXCEL",
            ' gets the Excel text.
            Dim frm As New frm_Pub_MESSAGEBOX(If(Format = "PDF", str_PDF_MsgBox_FILE_CREATED, str_Excel_MsgBox_FILE_CREATED) & vbNewLine & dlgSave.FileName & ".", Enum_MessageBox.MSG_INFO)
            frm.ShowDialog()
        Catch ex As Exception
            ' Any failure, whether in the dialog, rendering or writing, is logged as 4545006 and
            ' shown to the user.
            mod_log_ErrorFileWrite("4545006" & vbNewLine & ex.ToString)
            Dim frm As New frm_Pub_MESSAGEBOX(ex.Message, Enum_MessageBox.MSG_ERROR)
            frm.ShowDialog()
        End Try
    End Sub

End Class
