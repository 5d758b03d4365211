Imports System.Reflection

''' <summary>
''' Keyboard and mouse simulation done inside the program with Windows Forms itself (SendKeys and the
''' controls' own event methods), so it needs no Windows DLL and also runs under Mono.
''' </summary>
Public Module mod_WIN_API

    Public Const MOUSEEVENTF_LEFTDOWN As Integer = &H2
    Public Const MOUSEEVENTF_LEFTUP As Integer = &H4

    Private mouse_DownTarget As Control = Nothing

    ''' <summary>
    ''' Sends one key press to the control that has the focus, as if typed: "Arrow_up" and
    ''' "Arrow_down" move the caret or the selection of that control one line. Other names do nothing.
    ''' </summary>
    Public Sub Keyboard_SimulateClick(ByVal inKeyName As String)
        Select Case inKeyName
            Case "Arrow_up"
                SendKeys.Send("{UP}")
            Case "Arrow_down"
                SendKeys.Send("{DOWN}")
        End Select
    End Sub

    ''' <summary>
    ''' Left button down (MOUSEEVENTF_LEFTDOWN) and up (MOUSEEVENTF_LEFTUP) at the cursor position
    ''' (Cursor.Position; dx and dy are not used, as with the flags the callers pass). The program
    ''' window under the cursor is activated, the control under the cursor takes the focus and gets
    ''' its MouseDown, MouseUp, Click and MouseClick, as a real click would give it. A point outside
    ''' the program's windows does nothing.
    ''' </summary>
    Public Sub mouse_event(ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)
        Dim screenPoint As Point = Cursor.Position

        If (dwFlags And MOUSEEVENTF_LEFTDOWN) <> 0 Then
            mouse_DownTarget = GetControlAtScreenPoint(screenPoint)
            If mouse_DownTarget IsNot Nothing Then
                Dim frm As Form = mouse_DownTarget.FindForm
                If frm IsNot Nothing Then frm.Activate()
                If mouse_DownTarget.CanFocus Then mouse_DownTarget.Focus()
                RaiseMouse(mouse_DownTarget, "OnMouseDown", screenPoint)
            End If
        End If

        If (dwFlags And MOUSEEVENTF_LEFTUP) <> 0 Then
            Dim target As Control = GetControlAtScreenPoint(screenPoint)
            If target IsNot Nothing Then
                RaiseMouse(target, "OnMouseUp", screenPoint)
                ' A click is a press and a release on the same control.
                If target Is mouse_DownTarget Then
                    Dim onClick As MethodInfo = target.GetType.GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {GetType(EventArgs)}, Nothing)
                    If onClick IsNot Nothing Then onClick.Invoke(target, New Object() {EventArgs.Empty})
                    RaiseMouse(target, "OnMouseClick", screenPoint)
                End If
            End If
            mouse_DownTarget = Nothing
        End If
    End Sub

    Private Function GetControlAtScreenPoint(ByVal inScreenPoint As Point) As Control
        Dim found As Form = Nothing
        ' The active form first, then the open forms from the most recently opened.
        If Form.ActiveForm IsNot Nothing AndAlso Form.ActiveForm.Visible AndAlso Form.ActiveForm.Bounds.Contains(inScreenPoint) Then found = Form.ActiveForm
        If found Is Nothing Then
            For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                Dim frm As Form = Application.OpenForms(i)
                If frm.Visible AndAlso frm.Bounds.Contains(inScreenPoint) Then
                    found = frm
                    Exit For
                End If
            Next
        End If
        If found Is Nothing Then Return Nothing

        Dim ctrl As Control = found
        Do
            Dim child As Control = ctrl.GetChildAtPoint(ctrl.PointToClient(inScreenPoint), GetChildAtPointSkip.Invisible Or GetChildAtPointSkip.Disabled)
            If child Is Nothing Then Exit Do
            ctrl = child
        Loop
        Return ctrl
    End Function

    Private Sub RaiseMouse(ByVal inControl As Control, ByVal inMethodName As String, ByVal inScreenPoint As Point)
        Dim clientPoint As Point = inControl.PointToClient(inScreenPoint)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, clientPoint.X, clientPoint.Y, 0)
        Dim method As MethodInfo = inControl.GetType.GetMethod(inMethodName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {GetType(MouseEventArgs)}, Nothing)
        If method IsNot Nothing Then method.Invoke(inControl, New Object() {args})
    End Sub

End Module
