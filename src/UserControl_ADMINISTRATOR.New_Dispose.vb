' Builds the administrator user control's designer components on construction, releases them on
' explicit disposal before the base control, and holds a public wait flag plus several integer
' settings.
Imports System.Management
Imports ZXing
Imports ZXing.QrCode

Partial Public Class UserControl_ADMINISTRATOR
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

    Public var_IsPleaseWaitActive As Boolean = False
    Dim panel_pt As Point = New Point
    Dim NrOfButtons As Integer = 10
    Dim StartUpOffset As Integer = 20
    Dim SpaceBetweenButtons As Integer = 6
    Dim Button_X_Location As Integer = 8

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not from a finalizer, and only
        ' when the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
