' Stands in for the Infragistics WinForms control library (Infragistics.Win.UltraWinSchedule).
' UltraCalendarCombo is a text box (EmbeddableTextBoxWithUIPermissions, whose Parent is
' the combo, as the callers test) with a button that drops down a month calendar; Value holds what was picked or
' assigned (a Date, Nothing or DBNull). The calendar info limits the dates; looks are stored and mostly ignored.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinSchedule.CalendarCombo
    ''' <summary>An extra button of the combo (designer-made); kept, not shown.</summary>
    Public Class DateButton
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinSchedule

    Public Class BeforeSelectedDateRangeChangeEventArgs
        Inherits EventArgs
        Public Property DisplayMaxSelectedDaysErrorMsg As Boolean = True
    End Class

    Public Class AppointmentsDataBinding
        ''' <summary>
        ''' Only the binding context is kept, and the stub loads nothing through it, whereas the
        ''' library's binding objects also take a data source from which they read appointments or
        ''' owners.
        ''' </summary>
        Public Property BindingContextControl As Control
    End Class

    Public Class OwnersDataBinding
        Public Property BindingContextControl As Control
    End Class

    Public Class UltraCalendarInfo
        Inherits Component
        Public Event BeforeSelectedDateRangeChange As EventHandler(Of BeforeSelectedDateRangeChangeEventArgs)

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property MinDate As Date = New Date(1900, 1, 1)
        Public Property MaxDate As Date = New Date(9998, 12, 31)
        ''' <summary>
        ''' Stored only: the drop-down calendar is always built with MaxSelectionCount = 1, whatever
        ''' this holds, whereas the library limits how many days can be selected by it.
        ''' </summary>
        Public Property MaxSelectedDays As Integer
        Public Property MaxAlternateSelectedDays As Integer
        Public ReadOnly Property DataBindingsForAppointments As New AppointmentsDataBinding()
        Public ReadOnly Property DataBindingsForOwners As New OwnersDataBinding()

        Friend Sub OnBeforeSelect()
            RaiseEvent BeforeSelectedDateRangeChange(Me, New BeforeSelectedDateRangeChangeEventArgs())
        End Sub
    End Class

    Public Class UltraCalendarLook
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Property ActiveDayAppearance As Appearance = New Appearance()
        Public Property DayOfWeekHeaderAppearance As Appearance = New Appearance()
        Public Property MonthAppearance As Appearance = New Appearance()
        Public Property MonthDayAppearance As Appearance = New Appearance()
        Public Property MonthHeaderAppearance As Appearance = New Appearance()
        Public Property TrailingDayAppearance As Appearance = New Appearance()
        Public Property WeekHeaderAppearance As Appearance = New Appearance()
    End Class

    Public Class DateButtonsCollection
        Private ReadOnly _list As New List(Of CalendarCombo.DateButton)
        Public Sub Add(button As CalendarCombo.DateButton)
            _list.Add(button)
        End Sub
    End Class

    Public Class UltraCalendarCombo
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _box As New EmbeddableTextBoxWithUIPermissions With {.Dock = DockStyle.Fill, .BorderStyle = BorderStyle.None}
        Private ReadOnly _button As New Button With {.Dock = DockStyle.Right, .Width = 24, .TabStop = False, .FlatStyle = FlatStyle.Flat, .Image = Arrow()}
        Private ReadOnly _app As AppearanceSlot
        Private _value As Object
        Private _format As String = "d"
        Private _nullLabel As String = ""
        Private _drop As ToolStripDropDown

        Public Sub New()
            _app = New AppearanceSlot(AddressOf ApplyAppearance)
            Controls.Add(_box)
            Controls.Add(_button)
            Height = 24
            AddHandler _button.Click, Sub() DroppedDown = Not DroppedDown
            AddHandler _box.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler _box.Leave, Sub() ParseText()
            _value = Date.Today
            ShowValue()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowValue()
        End Sub

        Public Property AllowNull As Boolean = True
        Public Property ButtonStyle As UIElementButtonStyle
        Public Property CalendarInfo As UltraCalendarInfo
        Public Property CalendarLook As UltraCalendarLook
        Public ReadOnly Property DateButtons As New DateButtonsCollection()
        Public Property NonAutoSizeHeight As Integer
        Public Property ScrollButtonAppearance As Appearance = New Appearance()
        Public Property SpinButtonIncrementValue As Integer
        Public Property UseOsThemes As DefaultableBoolean

        Public Property Appearance As Appearance
            Get
                Return _app.Value
            End Get
            Set(value As Appearance)
                _app.Value = value
            End Set
        End Property

        Private Sub ApplyAppearance()
            Dim a As Appearance = _app.Peek
            If a Is Nothing Then Return
            If Not a.BackColor.IsEmpty AndAlso a.BackColor.A = 255 Then _box.BackColor = a.BackColor : BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then _box.ForeColor = a.ForeColor
        End Sub

        ''' <summary>Display format of the date (.NET date format, e.g. "dd.MM.yyyy").</summary>
        Public Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(String.IsNullOrEmpty(value), "d", value)
                ShowValue()
            End Set
        End Property

        Public Property NullDateLabel As String
            Get
                Return _nullLabel
            End Get
            Set(value As String)
                _nullLabel = If(value, "")
                ShowValue()
            End Set
        End Property

        ''' <summary>The date shown: a Date, or Nothing/DBNull (shown as NullDateLabel) as assigned.</summary>
        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                ShowValue()
            End Set
        End Property

        Private Sub ShowValue()
            If TypeOf _value Is Date Then
                _box.Text = CDate(_value).ToString(_format)
            Else
                _box.Text = _nullLabel
            End If
        End Sub

        Private Sub ParseText()
            Dim d As Date
            Dim t As String = _box.Text.Trim()
            If t = "" OrElse t = _nullLabel Then
                If AllowNull Then _value = DBNull.Value
            ElseIf Date.TryParseExact(t, _format, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(t, d) Then
                _value = d
            End If
            ShowValue()
        End Sub

        ''' <summary>True while the month calendar is open; setting it opens or closes it.</summary>
        Public Property DroppedDown As Boolean
            Get
                Return _drop IsNot Nothing AndAlso _drop.Visible
            End Get
            Set(value As Boolean)
                If value = DroppedDown Then Return
                If Not value Then
                    _drop.Close()
                    Return
                End If
                Dim cal As New MonthCalendar With {.MaxSelectionCount = 1}
                If CalendarInfo IsNot Nothing Then
                    cal.MinDate = Max(CalendarInfo.MinDate, cal.MinDate)
                    cal.MaxDate = Min(CalendarInfo.MaxDate, cal.MaxDate)
                End If
                If TypeOf _value Is Date AndAlso CDate(_value) >= cal.MinDate AndAlso CDate(_value) <= cal.MaxDate Then cal.SetDate(CDate(_value))
                _drop = New ToolStripDropDown With {.Padding = Padding.Empty}
                _drop.Items.Add(New ToolStripControlHost(cal) With {.Margin = Padding.Empty, .Padding = Padding.Empty})
                AddHandler cal.DateSelected, Sub(s, e)
                                                 CalendarInfo?.OnBeforeSelect()
                                                 Me.Value = e.Start.Date
                                                 _drop.Close()
                                                 _box.Focus()
                                             End Sub
                _drop.Show(Me, New Point(0, Height))
            End Set
        End Property

        Private Shared Function Arrow() As Image
            Dim b As New Bitmap(9, 5)
            Using g As Graphics = Graphics.FromImage(b)
                g.FillPolygon(Brushes.Black, {New Point(0, 0), New Point(9, 0), New Point(4, 5)})
            End Using
            Return b
        End Function

        Private Shared Function Max(a As Date, b As Date) As Date
            Return If(a > b, a, b)
        End Function
        Private Shared Function Min(a As Date, b As Date) As Date
            Return If(a < b, a, b)
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            _box.Focus()
        End Sub
    End Class

    ''' <summary>Month calendar with the looks the program sets (stored).</summary>
    Public Class UltraMonthViewMulti
        Inherits MonthCalendar
        Public Property Appearance As Appearance = New Appearance()
        Public Property ScrollButtonAppearance As Appearance = New Appearance()
    End Class

End Namespace
