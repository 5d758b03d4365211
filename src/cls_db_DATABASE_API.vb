' Wraps one SqlConnection and the command and adapter built on it. Callers set SQL, build the
' command, add parameters, then execute or fill. The command is built only while Command is
' Nothing, so SQL must be set first. ExecuteStoredProcedure and ExecuteScalar open and close the
' connection themselves, while the fill methods leave that to the adapter. Errors come back as a
' plain Exception with the original message and inner exception.
Imports System.Data.SqlClient

Public Class cls_db_DATABASE_API
    Implements IDisposable

    '******************************************************************************

    Public SQL As String
    ''' <summary>
    ''' Shared by every command built here; it is closed after each execute or fill and disposed
    ''' only in Dispose.
    ''' </summary>
    Public Connection As SqlConnection
    Public Command As SqlCommand
    Public DataAdapter As SqlDataAdapter
    Public DataReader As SqlDataReader

    '******************************************************************************
    ' IDisposable
    Private disposedValue As Boolean

    ''' <summary>
    ''' Runs its release steps only once, because disposedValue is set even when disposing is False.
    ''' The reader is closed before the connection it reads from.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

                If DataReader IsNot Nothing Then
                    DataReader.Close()
                    DataReader = Nothing
                End If

                If DataAdapter IsNot Nothing Then
                    DataAdapter.Dispose()
                    DataAdapter = Nothing
                End If

                If Command IsNot Nothing Then
                    Command.Dispose()
                    Command = Nothing
                End If

                If Connection IsNot Nothing Then

                    Connection.Close()
                    Connection.Dispose()
                    Connection = Nothing

                End If

            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub New(ByVal ConString As String)

        Connection = New SqlConnection(ConString)

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    '******************************************************************************
    Public Sub OpenConnection()

        Try
            'Open the database connection
            If (Connection.State = ConnectionState.Closed) Then
                Connection.Open()
            End If

        Catch se As SqlException

            ' The SqlException itself is not kept as the inner exception, so callers cannot catch
            ' a SqlException from here.
            Throw New Exception(se.Message, se.InnerException)

        Catch ioe As InvalidOperationException

            Throw New Exception(ioe.Message, ioe.InnerException)

        End Try

    End Sub

    Public Sub CloseConnection()

        Try

            'Close the database connection
            If (Connection.State = ConnectionState.Open) Then
                ' Errors from Close are discarded, so a call in a Finally block never replaces an
                ' exception that is already propagating.
                Connection.Close()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Sub InitializeCommand()

        'Make sure the command has not been already initialized
        If (Command Is Nothing) Then

            Try

                Command = New SqlCommand(SQL, Connection)

                ' Text that starts, once upper-cased, with SELECT, INSERT, UPDATE or DELETE plus a
                ' space stays plain SQL, and anything else becomes a stored procedure name. For
                ' example "select * from t" stays text, but a statement starting with WITH or with
                ' a leading space is run as a procedure.
                If Not SQL.ToUpper().StartsWith("SELECT ") And _
                    Not SQL.ToUpper().StartsWith("INSERT ") And _
                    Not SQL.ToUpper().StartsWith("UPDATE ") And _
                    Not SQL.ToUpper().StartsWith("DELETE ") Then
                    Command.CommandType = CommandType.StoredProcedure

                End If

            Catch se As SqlException

                Throw New Exception(se.Message, se.InnerException)

            End Try
        End If

    End Sub

    Public Sub AddParameter(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try

            ' Command must already exist, so InitializeCommand has to come before any parameter is
            ' added.
            Command.Parameters.Add(Name, Type, Size).Value = Value

        Catch se As SqlException

            Throw New Exception(se.Message, se.InnerException)

        End Try
    End Sub

    Public Sub AddParameter_IMAGE(ByVal Name As String, ByVal Type As SqlDbType, ByVal Value As Object)
        Try

            Command.Parameters.Add(Name, Type).Value = Value

        Catch se As SqlException

            Throw New Exception(se.Message, se.InnerException)

        End Try
    End Sub

    Public Sub AddParameter_Output(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try

            Command.Parameters.Add(Name, Type, Size).Value = Value
            ' The parameter is InputOutput, so its returned value is read from
            ' Command.Parameters(Name).Value after executing. A Decimal gets scale 2, which means
            ' two digits after the point.
            Command.Parameters(Name).Direction = ParameterDirection.InputOutput
            If Type = SqlDbType.Decimal Then
                Command.Parameters(Name).Scale = 2
            End If

        Catch se As SqlException

            Throw New Exception(se.Message, se.InnerException)

        End Try
    End Sub

    Public Sub AddParameter_Output_3DecPlaces(ByVal Name As String, ByVal Type As SqlDbType, ByVal Size As Integer, ByVal Value As Object)
        Try

            Command.Parameters.Add(Name, Type, Size).Value = Value
            Command.Parameters(Name).Direction = ParameterDirection.InputOutput
            If Type = SqlDbType.Decimal Then
                ' Works the same as AddParameter_Output except that a Decimal gets scale 3.
                Command.Parameters(Name).Scale = 3
            End If

        Catch se As SqlException

            Throw New Exception(se.Message, se.InnerException)

        End Try
    End Sub

    Public Sub InitializeDataAdapter()

        Try

            DataAdapter = New SqlDataAdapter
            ' The adapter selects with the current Command, so InitializeCommand must run first.
            DataAdapter.SelectCommand = Command

        Catch se As SqlException

            Throw New Exception(se.Message, se.InnerException)

        End Try

    End Sub

    Public Sub FillDataSet(ByRef oDataSet As DataSet, ByVal TableName As String)

        Try

            'Initialize instance variables
            InitializeCommand()
            InitializeDataAdapter()

            'Fill the Dataset.
            DataAdapter.Fill(oDataSet, TableName)

        Catch se As SqlException

            Throw New Exception(se.Message, se.InnerException)

        Finally

            'the code in this block will run no matter the outcome
            CloseConnection()
            DataAdapter.Dispose()
            DataAdapter = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' SqlException is rethrown as a plain Exception with the same message and inner exception.
    ''' </summary>
    Public Sub FillDataTable(ByRef oDataTable As DataTable)

        Try

            'Initialize instance variables
            InitializeCommand()
            InitializeDataAdapter()

            'Fill the datatable.
            DataAdapter.Fill(oDataTable)

        Catch se As SqlException

            Throw New Exception(se.Message, se.InnerException)

        Finally

            'the code in this block will run no matter the outcome
            CloseConnection()
            ' Clearing Command lets the next InitializeCommand build a fresh command from the
            ' current SQL.
            Command.Dispose()
            Command = Nothing
            DataAdapter.Dispose()
            DataAdapter = Nothing

        End Try

    End Sub

    Public Function ExecuteStoredProcedure() As Integer

        Try

            'Open the database connection
            OpenConnection()
            ' Returns the affected-row count from ExecuteNonQuery, which is -1 when row counts are
            ' suppressed.
            Return (Command.ExecuteNonQuery())

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        Finally

            CloseConnection()

        End Try

    End Function

    Public Function ExecuteScalar() As Integer

        Try

            'Open the database connection
            OpenConnection()
            ' No rows gives Nothing, which CInt turns into 0; a DBNull or non-numeric value raises
            ' an error that is wrapped below.
            Return (CInt(Command.ExecuteScalar()))

        Catch ex As Exception

            Throw New Exception(ex.Message, ex.InnerException)

        Finally

            CloseConnection()

        End Try

    End Function

    ''' <summary>
    ''' Builds a quoted literal with no separators and month and day padded, e.g. '....0305' for
    ''' day 5 of month 3.
    ''' The time part is dropped.
    ''' </summary>
    Public Function Date_to_SQLDate(ByVal myDate As Date) As String

        Date_to_SQLDate = ""
        Try

            ' SQL Server reads unseparated year-month-day literals the same way whatever its
            ' language or date-format setting.
            Date_to_SQLDate = "'" & myDate.Year.ToString("0000") & _
            myDate.Month.ToString("00") & _
            myDate.Day.ToString("00") & "'"

        Catch ex As Exception

        End Try
        Return Date_to_SQLDate

    End Function

    Public Sub InitializeCommand_SQLscript()

        'Make sure the command has not been already initialized
        If (Command Is Nothing) Then

            Try

                ' The command type stays Text whatever the SQL begins with, so scripts starting
                ' with WITH or EXEC run as written.
                Command = New SqlCommand(SQL, Connection)

            Catch se As SqlException

                Throw New Exception(se.Message, se.InnerException)

            End Try

        End If

    End Sub

End Class
