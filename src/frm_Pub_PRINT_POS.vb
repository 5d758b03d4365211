' Shows a small window with an optional price while a receipt prints on a background thread, then
' closes itself with a result. The caller builds it with the printer settings and the price, then
' calls SetPrintObjectAndIndex before showing it, because Load starts the print thread that reads
' those values. The thread prints, waits Thread_PrintWait milliseconds, and then sets FormCloseOK
' and a DialogResult. Until then, FormClosing cancels every attempt to close.
Imports System.Threading

Public Class frm_Pub_PRINT_POS


    Public Thread_STARTPRINT_AND_EXIT As Thread
    Public Thread_PrintWait As Integer = 1000

    Private Var_PrintIndex As mod_CONSTANTS.Enum_PrintIndex
    Private PrintDataObj As Object

    'CLICK ON X: CANCELS
    Private FormCloseOK As Boolean = False

    Private Cur_InfoObjPrint As cls_settings_printer_pos_racun

    Public Sub New(ByVal PrintInfoObj As cls_settings_printer_pos_racun, ByVal Price As Double)
        Try
            InitializeComponent()

            Cur_InfoObjPrint = PrintInfoObj
            ' A price of -1 hides the label. Any other value is shown with grouping and two
            ' decimals, so 1234.5 becomes "1,234.50" under a culture that groups with commas.
            If Not Price = -1.0R Then
                lbl_price.Text = Price.ToString("####,##0.00")
            Else
                lbl_price.Text = ""
                lbl_price.Visible = False
            End If

            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("743000" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            '#################DIGITAL_START_PRINT################################################
            Thread_STARTPRINT_AND_EXIT = New Thread(AddressOf START_PRINT_AND_EXIT)
            Thread_STARTPRINT_AND_EXIT.Start()
            '#################DIGITAL_START_PRINT################################################
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("743001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_PUBLIC_print_POS_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'SILENCE - DON'T CLOSE MANUALLY
        If FormCloseOK = False Then e.Cancel = True
    End Sub

    Public Sub SetAllStaticStrings()
        Me.Text = mod_LANGUAGE.str_frmPrint_POS_Caption
        lbl_stat1.Text = mod_LANGUAGE.str_frmPrint_POS_Caption
    End Sub

    Public Sub SetPrintObjectAndIndex(ByVal inObj As Object, ByVal PrintIndex As mod_CONSTANTS.Enum_PrintIndex)
        Try
            Var_PrintIndex = PrintIndex
            PrintDataObj = inObj
        Catch ex As Exception
            Call mod_log_ErrorFileWrite("532232377" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = mod_STARTUP.ObjSkin_FORMS.Print_POS_BackColor
            lbl_price.ForeColor = mod_STARTUP.ObjSkin_FORMS.Print_POS_ForeColor

            lbl_stat1.ForeColor = mod_STARTUP.ObjSkin_FORMS.Print_POS_ForeColor

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("564332377" & vbNewLine & ex.ToString)
        End Try
    End Sub

    'IF PRINT_OBJ IS NOTHING THEN THIS IS PLAIN PRINT - NO OBJECT
    Public Sub START_PRINT_AND_EXIT()
        Try
            Dim ObjPrintPOS_RACUN As New cls_print_PRINTER_POS(Cur_InfoObjPrint)
            ObjPrintPOS_RACUN.StartOption_MAIN_PRINT(Var_PrintIndex, PrintDataObj, Nothing, Nothing)

            ' Keeps the window on screen for Thread_PrintWait milliseconds (1000 by default) after
            ' the print call returns.
            Thread.Sleep(Thread_PrintWait)

            'MANUALLY CLOSE FORM
            FormCloseOK = True
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            Call mod_log_ErrorFileWrite("743002" & vbNewLine & ex.ToString)
            ' Errors end with DialogResult.Abort, so the caller can tell a failed print from
            ' a good one; the log holds the details.
            FormCloseOK = True
            Me.DialogResult = DialogResult.Abort
        End Try
    End Sub

End Class
