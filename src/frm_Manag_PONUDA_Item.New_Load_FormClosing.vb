' Builds a form with a grid and label, opened with a dialog mode passed to its only constructor.
' The constructor applies the GUI and static strings, then picks a border style from
' configuration. Load clears the dirty flag, and closing asks for confirmation while that flag is
' still True. Each handler logs exceptions with its own numeric code instead of rethrowing.
Imports BluePOSM.mod_LANGUAGE
Imports BluePOSM.mod_LOG_ERRORS
Imports BluePOSM.mod_CONSTANTS
Imports BluePOSM.mod_CONFIGURATION

Partial Public Class frm_Manag_PONUDA_Item
    Inherits System.Windows.Forms.Form

    Private WithEvents lbl_main As System.Windows.Forms.Label
    Private WithEvents UltraGrid_Main As Infragistics.Win.UltraWinGrid.UltraGrid

    '******* DA LI SU PROMIJENJENI PODACI NAKON LOAD-a Forme ********
    Public IsFormDirty As Object = False              'Da li je Forma mijenjana u odnosu na učitani SQL rekord

    'OVA INIT PROCEDURA JE DA SE MOŽE POZVATI SAMO S VANJSKIM PARAMETROM
    Public Sub New(ByVal UseIndex As Enum_DialogMode)
        MyBase.New()
        Try
            InitializeComponent()
            Me.enum_FormMode = UseIndex
            '***********************************************************************************************************
            '--- Basic Form definition & strings assignment ---
            Display_GUI()
            SetAllStaticStrings()
            ' With the toolbar option on, the form gets a fixed single border; otherwise it has no
            ' border at all.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS = True Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
            '***********************************************************************************************************
        Catch ex As Exception
            ' The exception is swallowed, so the caller still receives the form even if
            ' initialization failed.
            mod_log_ErrorFileWrite("88320000" & vbCrLf & ex.ToString)
        End Try
    End Sub


    Private Sub frm_Management_Ponuda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Resetting here means only edits made after Load count as unsaved changes.
        Try
            '--- FORM SETTINGS ---
            Me.IsFormDirty = False
        Catch ex As Exception
            mod_log_ErrorFileWrite("88320001" & vbCrLf & ex.ToString)
        End Try
    End Sub

    Private Sub frm_Management_Ponuda_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Me.IsFormDirty = True Then
                Using MSG As New frm_Pub_MESSAGEBOX(frm_Ponuda_msgBox_ExitWithoutSave_ASK, Enum_MessageBox.MSG_QUESTION)
                MSG.ShowDialog()
                ' Any result other than OK cancels the close, including dismissing the box.
                If MSG.DialogResult <> Windows.Forms.DialogResult.OK Then
                    e.Cancel = True
                    ' Leaving through Exit Sub still disposes MSG, because the Using block ends.
                    Exit Sub
                End If
                End Using
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("88320002" & vbCrLf & ex.ToString)
        End Try
    End Sub

End Class
