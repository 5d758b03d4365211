''' <summary>
''' Holds a snapshot of progress state: names, main counters, sub counters and four extra values.
''' The copy constructor builds an independent copy, and the parameterless constructor leaves every
''' field at its declared default.
''' </summary>
Public Class cls_rest_PROGRESS_INFO
  Public Title_NAME As String = ""
  Public Main_NAME As String = ""
  Public Main_Counter_CURRENT As Integer = 0
  Public Main_Counter_MAX As Integer = 0
  Public Main_Counter_OK As Integer = 0
  Public Main_Counter_ERROR As Integer = 0
  Public Sub_NAME As String = ""
  Public Sub_Counter_MAX As Integer = 0
  Public Sub_Counter_CURRENT As Integer = 0
  Public Add_Error_Text As String = ""
  Public Add_Boolean As Boolean = False
  Public Add_Integer As Integer = 0
  Public Add_Text As String = ""

  Public Sub New()

  End Sub
  ''' <summary>
  ''' Copies all thirteen fields one by one. Every field is a String, Integer or Boolean, so the
  ''' copy shares no mutable state with inObj. A null inObj throws on its first read.
  ''' </summary>
  Public Sub New(ByVal inObj As cls_rest_PROGRESS_INFO)
    Title_NAME = inObj.Title_NAME
    Main_NAME = inObj.Main_NAME
    Main_Counter_CURRENT = inObj.Main_Counter_CURRENT
    Main_Counter_MAX = inObj.Main_Counter_MAX
    Main_Counter_OK = inObj.Main_Counter_OK
    Main_Counter_ERROR = inObj.Main_Counter_ERROR
    Sub_NAME = inObj.Sub_NAME
    Sub_Counter_MAX = inObj.Sub_Counter_MAX
    Sub_Counter_CURRENT = inObj.Sub_Counter_CURRENT
    Add_Error_Text = inObj.Add_Error_Text
    Add_Boolean = inObj.Add_Boolean
    Add_Integer = inObj.Add_Integer
    Add_Text = inObj.Add_Text
  End Sub
End Class
