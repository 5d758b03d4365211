' Shows a modal please-wait dialog, then runs one chosen job on the UI thread once the form is up.
' Load starts a BackgroundWorker, whose RunWorkerCompleted handler runs back on the UI thread.
' That handler repaints the form, picks the job by the work index given to the constructor and
' calls into the parent form. The caller sets var_Argument1 before showing the form. Afterwards it
' reads DialogResult: OK on success, or Abort on failure with the message in m_bw_ErrMess.
Option Strict On
Option Explicit On

Public Class frm_Pub_WAIT_INSIDE_THREAD

    Private enum_workIndex As Enum_Wait_SameThread 'as what we work

    Private var_ParentFormObj As Object

    Public var_Argument1 As Object
    Public m_bw_ErrMess As String = ""
    ''' <summary>
    ''' This stays False until the completed handler finishes or fails, so FormClosing cancels any
    ''' close attempt made before then.
    ''' </summary>
    Private FormCloseOK As Boolean = False

    Public Sub New(ByVal ParentFrm As Object, WorkIndex As Enum_Wait_SameThread, ByVal MainMessage As String, ByVal DescMessage As String)

        Try

            InitializeComponent()

            Me.lbl_main.Text = MainMessage
            Me.lbl_description.Text = DescMessage

            Me.Text = str_frmPleaseWait_Caption

            var_ParentFormObj = ParentFrm
            enum_workIndex = WorkIndex

            Display_GUI()
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1288300" & vbNewLine & ex.ToString)
        End Try

    End Sub

    Private Sub frm_PUBLIC_please_wait_inside_thread_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' A fresh worker is assigned on each load. The Handles clause on the completed handler
            ' follows the new instance.
            bw_main = New ComponentModel.BackgroundWorker
            bw_main.RunWorkerAsync()

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1288301" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub frm_PUBLIC_please_wait_inside_thread_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Me.FormCloseOK = False Then
                e.Cancel = True
            End If
        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1288302" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub Display_GUI()
        Try
            'formOptions
            Me.BackColor = ObjSkin_FORMS.Form_BackColor

            Me.lbl_main.ForeColor = ObjSkin_FORMS.Form_ForeColor_Headline
            Me.lbl_description.ForeColor = ObjSkin_FORMS.Form_ForeColor_Description

        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1288303" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub bw_main_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_main.RunWorkerCompleted
        Try

            ' Repaint and pump messages so the labels are drawn before the job, which runs on this
            ' same thread, keeps the form busy.
            Me.Refresh()
            Windows.Forms.Application.DoEvents()


            Select Case enum_workIndex

                Case Enum_Wait_SameThread.UPDATE_WHEN_EXIT_ADMIN


                    Dim ParentFrm As frm_MAIN = CType(Me.var_ParentFormObj, frm_MAIN)
                    ' CType throws if the argument is not this type. The catch then ends the
                    ' dialog with Abort and the error message.
                    Dim ArgObj1 As cls_settings_dbase = CType(Me.var_Argument1, cls_settings_dbase)


                    ParentFrm.UC_BPOS_START___KONTROLNI_CENTAR_EXIT(ArgObj1)

            End Select

            ' This must be set before DialogResult. Otherwise FormClosing would cancel the close
            ' that DialogResult triggers. A work index with no matching Case comes straight here
            ' and returns OK.
            Me.FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.OK


        Catch ex As Exception
            mod_LOG_ERRORS.mod_log_ErrorFileWrite("1288304" & vbNewLine & ex.ToString)
            Me.m_bw_ErrMess = ex.Message
            Me.FormCloseOK = True
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End Try
    End Sub
End Class
