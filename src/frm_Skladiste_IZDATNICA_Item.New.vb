Partial Public Class frm_Skladiste_IZDATNICA_Item
    Inherits System.Windows.Forms.Form

    Public NeedToSaveOnExit As Boolean = True ' need this to be global variable for using in this form with buttons x or <--
    Public NeedMsgBoxOnExit As Boolean = True  ' need this variable for running parent form check if new item is saved

    ''' <summary>
    ''' The constructor only builds and arranges the form; it loads no document data.
    ''' </summary>
    Public Sub New()
        ' Everything, including InitializeComponent, is inside one Try, so a failure in any step
        ' skips the remaining steps.
        Try
            ' ovaj poziv je zahtjevan za Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            Display_GUI()
            ' This is set after Display_GUI, so it overrides any border style set by the designer
            ' or by Display_GUI.
            If varConfig_RAD_OSNOVNO.varConfig_BLUEPOS_TOOLBAR_ON_FORMS Then
                ' FixedSingle keeps a title bar with the close box, so the window has an x button
                ' but cannot be resized by dragging.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Else
                ' None removes the title bar and close box, so the form can only be closed by its
                ' own buttons.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        Catch ex As Exception
            ' The exception is logged and not rethrown, so the constructor still returns a form,
            ' which may lack its GUI setup or its chosen border style.
            mod_log_ErrorFileWrite("56340800" & vbNewLine & ex.ToString)
        End Try
    End Sub
End Class
