' Stand-in for Microsoft SQL Server (TDS listener handing on to MariaDB): one client connection. Reads TDS
' messages (PRELOGIN, LOGIN7, SQL batch, RPC, attention), answers the login itself and hands batches, procedure
' calls and parameterized text (sp_executesql) to its own MariaDB connection (cls_sql_MARIADB).
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Public Class cls_tds_SESSION

    Private Const PKT_BATCH As Byte = &H1
    Private Const PKT_RPC As Byte = &H3
    Private Const PKT_REPLY As Byte = &H4
    Private Const PKT_ATTENTION As Byte = &H6
    Private Const PKT_LOGIN7 As Byte = &H10
    Private Const PKT_PRELOGIN As Byte = &H12
    Private Const PROCID_EXECUTESQL As Integer = 10

    Private ReadOnly m_client As TcpClient
    Private ReadOnly m_stream As NetworkStream
    Private ReadOnly m_out As cls_tds_WRITER
    Private m_db As cls_sql_MARIADB

    Public Sub New(client As TcpClient)
        m_client = client
        m_client.NoDelay = True
        m_stream = client.GetStream()
        m_out = New cls_tds_WRITER(m_stream)
    End Sub

    Public Sub Run()
        Try
            Do
                Dim packetType As Byte, status As Byte
                Dim payload = ReadMessage(packetType, status)
                If payload Is Nothing Then Exit Do
                Select Case packetType
                    Case PKT_PRELOGIN
                        PreLogin()
                    Case PKT_LOGIN7
                        If Not Login(payload) Then Exit Do
                    Case PKT_BATCH, PKT_RPC
                        If m_db Is Nothing Then Exit Do
                        ' RESETCONNECTION / RESETCONNECTIONSKIPTRAN: a pooled connection handed out again
                        If (status And &H18) <> 0 Then m_db.Reset()
                        Dim r As New BinaryReader(New MemoryStream(payload), Encoding.Unicode)
                        SkipAllHeaders(r)
                        If packetType = PKT_BATCH Then
                            m_db.Batch(Encoding.Unicode.GetString(r.ReadBytes(payload.Length - CInt(r.BaseStream.Position))))
                        Else
                            Rpc(r)
                        End If
                    Case PKT_ATTENTION
                        m_out.Done(cls_tds_WRITER.TOKEN_DONE, cls_tds_WRITER.DONE_ATTN, 0, 0)
                        m_out.Flush(PKT_REPLY)
                    Case Else
                        m_out.ErrorOrInfo(True, 40000, 16, "The SQL Server stand-in does not take TDS packets of type 0x" & packetType.ToString("X2") & ".")
                        m_out.Done(cls_tds_WRITER.TOKEN_DONE, cls_tds_WRITER.DONE_ERROR, 0, 0)
                        m_out.Flush(PKT_REPLY)
                End Select
            Loop
        Catch ex As IOException
            ' client went away
        Catch ex As Exception
            Console.Error.WriteLine("session: " & ex.ToString())
        Finally
            If m_db IsNot Nothing Then m_db.Dispose()
            m_client.Close()
        End Try
    End Sub

    ''' <summary>Reads packets up to the end-of-message one; Nothing when the client closed.</summary>
    Private Function ReadMessage(ByRef packetType As Byte, ByRef status As Byte) As Byte()
        Dim ms As New MemoryStream
        Dim first = True
        Do
            Dim header = ReadExactly(8)
            If header Is Nothing Then Return Nothing
            If first Then packetType = header(0) : status = header(1) : first = False
            Dim len = (CInt(header(2)) << 8) Or header(3)
            Dim body = ReadExactly(len - 8)
            If body Is Nothing Then Return Nothing
            ms.Write(body, 0, body.Length)
            If (header(1) And 1) <> 0 Then Return ms.ToArray()
        Loop
    End Function

    Private Function ReadExactly(n As Integer) As Byte()
        Dim buf(n - 1) As Byte
        Dim got = 0
        Do While got < n
            Dim k = m_stream.Read(buf, got, n - got)
            If k <= 0 Then Return Nothing
            got += k
        Loop
        Return buf
    End Function

    Private Shared Sub SkipAllHeaders(r As BinaryReader)
        Dim total = r.ReadInt32()
        r.BaseStream.Position = total
    End Sub

    '******************************************************************************
    ' PRELOGIN and LOGIN7

    Private Sub PreLogin()
        ' VERSION, ENCRYPTION = not supported, INSTOPT = 0 (instance matches), THREADID (empty), MARS = off
        Dim data As New List(Of Byte())From {New Byte() {15, 0, 7, &HD0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim offset = data.Count * 5 + 1
        Dim w = m_out.W
        For i = 0 To data.Count - 1
            w.Write(CByte(i))
            w.Write(CByte(offset >> 8)) : w.Write(CByte(offset And &HFF))
            w.Write(CByte(data(i).Length >> 8)) : w.Write(CByte(data(i).Length And &HFF))
            offset += data(i).Length
        Next
        w.Write(CByte(&HFF))
        For Each d In data : w.Write(d) : Next
        m_out.Flush(PKT_REPLY)
    End Sub

    Private Shared Function LoginString(p As Byte(), at As Integer) As String
        Dim offset = BitConverter.ToUInt16(p, at), chars = BitConverter.ToUInt16(p, at + 2)
        Return Encoding.Unicode.GetString(p, offset, chars * 2)
    End Function

    ''' <summary>Checks the SQL login against the settings, opens MariaDB in the login's database; False closes.</summary>
    Private Function Login(p As Byte()) As Boolean
        Dim tdsVersion = BitConverter.ToUInt32(p, 4)
        Dim packetSize = BitConverter.ToInt32(p, 8)
        Dim optionFlags3 = p(27)
        Dim user = LoginString(p, 40)
        ' the password is sent with each byte's nibbles swapped and XORed with 0xA5
        Dim pwdBytes = Encoding.Unicode.GetBytes(LoginString(p, 44))
        For i = 0 To pwdBytes.Length - 1
            Dim b = pwdBytes(i) Xor &HA5
            pwdBytes(i) = CByte(((b << 4) And &HF0) Or (b >> 4))
        Next
        Dim password = Encoding.Unicode.GetString(pwdBytes)
        Dim database = LoginString(p, 68)
        ' An empty database name in the login falls back to master here, where SQL Server would
        ' use the default database set for that login.
        If database = "" Then database = "master"

        ' TDS 7.4 (SQL Server 2012 on), or the older 7.2/7.3 the client asks for
        Dim reply As UInteger = If(tdsVersion >= &H74000004UI, &H74000004UI, tdsVersion)
        If packetSize >= 512 AndAlso packetSize <= 32767 Then m_out.PacketSize = packetSize

        ' Only the one login and password pair from Settings is accepted. SQL Server checks the
        ' name against its own logins and can also take integrated Windows authentication, which
        ' this stub does not handle.
        If user <> Settings.Login OrElse password <> Settings.Password Then
            Return LoginFailed(18456, 14, "Login failed for user '" & user & "'.")
        End If
        Try
            m_db = New cls_sql_MARIADB(m_out, database)
        Catch ex As cls_tds_ERROR
            Return LoginFailed(ex.Number, ex.ErrClass, ex.Message)
        Catch ex As Exception
            Return LoginFailed(18456, 14, "Login failed for user '" & user & "'. " & ex.Message)
        End Try

        m_out.EnvChange(1, database, "master")
        m_out.EnvChangeCollation()
        m_out.EnvChange(2, "us_english", "")
        m_out.LoginAck(reply)
        m_out.EnvChange(4, m_out.PacketSize.ToString(), "4096")
        If (optionFlags3 And &H10) <> 0 Then m_out.W.Write(New Byte() {&HAE, &HFF}) ' FEATUREEXTACK: no feature taken
        m_out.Done(cls_tds_WRITER.TOKEN_DONE, cls_tds_WRITER.DONE_FINAL, 0, 0)
        m_out.Flush(PKT_REPLY)
        Return True
    End Function

    Private Function LoginFailed(number As Integer, errClass As Byte, message As String) As Boolean
        m_out.ErrorOrInfo(True, number, errClass, message)
        m_out.Done(cls_tds_WRITER.TOKEN_DONE, cls_tds_WRITER.DONE_ERROR, 0, 0)
        m_out.Flush(PKT_REPLY)
        Return False
    End Function

    '******************************************************************************
    ' RPC: procedure name, options, parameters

    Private Sub Rpc(r As BinaryReader)
        Dim params As New List(Of cls_tds_PARAM)
        Dim procName As String
        Try
            Dim nameLen As Integer = r.ReadUInt16()
            If nameLen = &HFFFF Then
                ' a system procedure by number: SqlClient sends text with parameters as sp_executesql (10)
                Dim procId As Integer = r.ReadUInt16()
                ' Any other system procedure id is refused with error 2812. SQL Server also runs
                ' the others that clients send by id, such as sp_prepare, sp_execute and
                ' sp_prepexec.
                If procId <> PROCID_EXECUTESQL Then
                    Throw New cls_tds_ERROR(2812, "The SQL Server stand-in runs stored procedures by name, and sp_executesql (procedure id " & procId & ").")
                End If
                procName = "sp_executesql"
            Else
                procName = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2))
            End If
            ' The RPC option flags are read and ignored, so requests such as recompile or no
            ' metadata have no effect here, unlike SQL Server.
            r.ReadUInt16()
            ' Everything up to the end of the message is read as parameters of this one procedure.
            ' SQL Server also takes several RPC requests batched in one message and runs them in
            ' turn.
            Do While r.BaseStream.Position < r.BaseStream.Length
                Dim p As New cls_tds_PARAM
                p.Name = cls_tds_TYPE.ReadBVarChar(r)
                p.IsOutput = (r.ReadByte() And 1) <> 0
                p.Type = cls_tds_TYPE.ReadTypeInfo(r)
                p.Value = p.Type.ReadValue(r)
                p.Ordinal = params.Count
                params.Add(p)
            Loop
        Catch ex As cls_tds_ERROR
            m_out.ErrorOrInfo(True, ex.Number, ex.ErrClass, ex.Message)
            m_out.Done(cls_tds_WRITER.TOKEN_DONEPROC, cls_tds_WRITER.DONE_ERROR, 0, 0)
            m_out.Flush(PKT_REPLY)
            Return
        End Try
        If String.Equals(procName, "sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            m_db.ExecuteSql(params)
        Else
            m_db.Rpc(procName, params)
        End If
    End Sub

End Class

''' <summary>One RPC parameter as the client sent it.</summary>
Public Class cls_tds_PARAM
    Public Name As String
    Public IsOutput As Boolean
    Public Type As cls_tds_TYPE
    Public Value As Object
    Public Ordinal As Integer
End Class
