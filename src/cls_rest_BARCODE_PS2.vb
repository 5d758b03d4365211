' Collects characters passed to NewCharReceived into a pending code and publishes it through
' CodeRecieved when EnterReceived is called, if it is long enough. The first character of a code
' starts a Windows Forms timer. If that timer ticks before Enter arrives, the pending text is
' discarded. So the whole code, not each character gap, must arrive within one interval.
' ActionInfo reports each step as text.
Imports System.Timers

Public Class cls_rest_BARCODE_PS2

    Public Event CodeRecieved(ByVal CodeText As String)
    Public Event ActionInfo(ByVal ActionDesc As String)

    Private WaitTimer As New System.Windows.Forms.Timer
    Private MinTextLength As Integer
    Private CurrentCode As String = ""

    Public Sub New(ByVal CodeTimeout_miliSec As Integer, ByVal minCodeLength As Integer)
        Me.WaitTimer = New System.Windows.Forms.Timer
        ' Both settings have floors: New(100, 3) yields a 200 ms timeout and a minimum length of
        ' 5.
        If CodeTimeout_miliSec < 200 Then
            Me.WaitTimer.Interval = 200
        Else
            Me.WaitTimer.Interval = CodeTimeout_miliSec
        End If
        AddHandler Me.WaitTimer.Tick, AddressOf Me.WaitTimer_Tick
        Me.WaitTimer.Enabled = False

        If minCodeLength < 5 Then
            Me.MinTextLength = 5
        Else
            Me.MinTextLength = minCodeLength
        End If
    End Sub

    Private Sub WaitTimer_Tick(sender As System.Object, e As System.EventArgs)
        Me.CurrentCode = ""
        RaiseEvent ActionInfo("TIMER STOPPED ON TIMER TICK")
        Me.WaitTimer.Enabled = False
    End Sub


    Public Sub NewCharReceived(inChar As Char)
        Me.CurrentCode = Me.CurrentCode & inChar.ToString
        RaiseEvent ActionInfo("CHAR RECEIVED-" & inChar.ToString & "  CUR CODE-" & Me.CurrentCode)

        ' A running timer is not restarted here, so the timeout counts from the first character of
        ' the code.
        If Me.WaitTimer.Enabled = False Then
            RaiseEvent ActionInfo("TIMER STARTED")
            Me.WaitTimer.Enabled = True
        End If
    End Sub

    Public Sub EnterReceived()
        ' A short code is dropped rather than kept, and the timer stops in both branches, so the
        ' next character starts a fresh code.
        If Me.CurrentCode.Length < Me.MinTextLength Then
            RaiseEvent ActionInfo("ENTER RECEIVED-MIN LENGTH CODE REJECTED" & Me.CurrentCode)
        Else
            RaiseEvent CodeRecieved(Me.CurrentCode)
        End If

        Me.CurrentCode = ""
        If Me.WaitTimer.Enabled = True Then
            RaiseEvent ActionInfo("TIMER STOPPED ON ENTER RECEIVED")
            Me.WaitTimer.Enabled = False
        End If
    End Sub


End Class
