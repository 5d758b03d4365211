' Stand-in for Microsoft SQL Server (TDS listener handing on to MariaDB): writes the server's TDS tokens
' (ENVCHANGE, LOGINACK, ERROR/INFO, COLMETADATA, ROW, RETURNSTATUS, RETURNVALUE, DONE*) and sends them to the
' client in packets of the negotiated size.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' This line carries no overview; under the stub rules, only where this file departs from SQL
''' Server is commented.
''' </summary>
Public Class cls_tds_WRITER

    Public Const DONE_FINAL As Integer = 0
    Public Const DONE_MORE As Integer = 1
    Public Const DONE_ERROR As Integer = 2
    Public Const DONE_COUNT As Integer = &H10
    Public Const DONE_ATTN As Integer = &H20
    Public Const CMD_SELECT As Integer = &HC1

    Public Const TOKEN_DONE As Byte = &HFD
    Public Const TOKEN_DONEPROC As Byte = &HFE
    Public Const TOKEN_DONEINPROC As Byte = &HFF

    Private ReadOnly m_stream As Stream
    Private m_buffer As New MemoryStream
    Public W As BinaryWriter
    Public PacketSize As Integer = 4096
    Private m_packetId As Byte = 1

    Public Sub New(s As Stream)
        m_stream = s
        W = New BinaryWriter(m_buffer)
    End Sub

    '******************************************************************************
    ' sending

    ''' <summary>Sends whole packets while more than one packet is buffered (long results go out while read).</summary>
    Public Sub FlushFull(packetType As Byte)
        Dim body = PacketSize - 8
        If m_buffer.Length <= body * 2 Then Return
        Dim data = m_buffer.ToArray()
        Dim sent = 0
        Do While data.Length - sent > body
            SendPacket(packetType, 0, data, sent, body)
            sent += body
        Loop
        m_buffer = New MemoryStream
        m_buffer.Write(data, sent, data.Length - sent)
        W = New BinaryWriter(m_buffer)
    End Sub

    ''' <summary>Sends what is buffered, the last packet marked end of message.</summary>
    Public Sub Flush(packetType As Byte)
        Dim body = PacketSize - 8
        Dim data = m_buffer.ToArray()
        Dim sent = 0
        Do
            Dim n = Math.Min(body, data.Length - sent)
            Dim last = sent + n >= data.Length
            SendPacket(packetType, If(last, CByte(1), CByte(0)), data, sent, n)
            sent += n
            If last Then Exit Do
        Loop
        m_buffer = New MemoryStream
        W = New BinaryWriter(m_buffer)
        m_packetId = 1
    End Sub

    Private Sub SendPacket(packetType As Byte, status As Byte, data As Byte(), offset As Integer, count As Integer)
        Dim len = count + 8
        ' The header's SPID bytes (4 and 5) are always 0 here, whereas SQL Server puts the
        ' connection's server process id in them.
        Dim header As Byte() = {packetType, status, CByte(len >> 8), CByte(len And &HFF), 0, 0, m_packetId, 0}
        m_packetId = CByte((m_packetId + 1) And &HFF)
        m_stream.Write(header, 0, 8)
        m_stream.Write(data, offset, count)
    End Sub

    '******************************************************************************
    ' tokens

    Public Sub BVarChar(s As String)
        If s Is Nothing Then s = ""
        W.Write(CByte(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub USVarChar(s As String)
        If s Is Nothing Then s = ""
        W.Write(CUShort(s.Length)) : W.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>Writes a token whose body starts with a 2-byte length, filled in by the body writer.</summary>
    Private Sub LengthToken(token As Byte, body As Action(Of BinaryWriter))
        Dim ms As New MemoryStream
        Dim bw As New BinaryWriter(ms)
        body(bw)
        W.Write(token) : W.Write(CUShort(ms.Length)) : W.Write(ms.ToArray())
    End Sub

    Private Shared Sub BVarChar(bw As BinaryWriter, s As String)
        If s Is Nothing Then s = ""
        bw.Write(CByte(s.Length)) : bw.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Public Sub EnvChange(kind As Byte, newValue As String, oldValue As String)
        LengthToken(&HE3, Sub(bw)
                              bw.Write(kind) : BVarChar(bw, newValue) : BVarChar(bw, oldValue)
                          End Sub)
    End Sub

    Public Sub EnvChangeCollation()
        LengthToken(&HE3, Sub(bw)
                              bw.Write(CByte(7))
                              bw.Write(CByte(5)) : bw.Write(cls_tds_TYPE.Collation)
                              bw.Write(CByte(0))
                          End Sub)
    End Sub

    Public Sub LoginAck(tdsVersion As UInteger)
        LengthToken(&HAD, Sub(bw)
                              bw.Write(CByte(1))
                              bw.Write(CByte(tdsVersion >> 24)) : bw.Write(CByte((tdsVersion >> 16) And &HFF))
                              bw.Write(CByte((tdsVersion >> 8) And &HFF)) : bw.Write(CByte(tdsVersion And &HFF))
                              ' The program name and the four version bytes written here are
                              ' fixed, whereas SQL Server reports its own product name and actual
                              ' build in LOGINACK.
                              BVarChar(bw, "SQL Server stand-in (MariaDB)")
                              bw.Write(New Byte() {15, 0, 0, 1})
                          End Sub)
    End Sub

    Public Sub ErrorOrInfo(isError As Boolean, number As Integer, errClass As Byte, message As String, Optional procName As String = "")
        LengthToken(If(isError, CByte(&HAA), CByte(&HAB)), Sub(bw)
                                                               bw.Write(number) : bw.Write(CByte(1)) : bw.Write(errClass)
                                                               bw.Write(CUShort(message.Length)) : bw.Write(Encoding.Unicode.GetBytes(message))
                                                               BVarChar(bw, "127.0.0.1") : BVarChar(bw, procName)
                                                               bw.Write(1)
                                                           End Sub)
    End Sub

    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, rowCount As Long)
        W.Write(token) : W.Write(CUShort(status)) : W.Write(CUShort(curCmd)) : W.Write(rowCount)
    End Sub

    Public Sub ColMetadata(cols As List(Of cls_tds_TYPE))
        W.Write(CByte(&H81)) : W.Write(CUShort(cols.Count))
        For Each c In cols
            ' User type 0 and flags 1 (nullable only) go out for every column here, whereas SQL
            ' Server sets these flags from each column's real nullability, updatability and
            ' identity.
            W.Write(0UI) : W.Write(CUShort(1))
            c.WriteTypeInfo(W)
            BVarChar(c.Name)
        Next
    End Sub

    ''' <summary>A value that does not convert fails before any byte of its token is buffered.</summary>
    Public Sub Row(cols As List(Of cls_tds_TYPE), values As Object())
        Dim ms As New MemoryStream
        Dim bw As New BinaryWriter(ms)
        bw.Write(CByte(&HD1))
        For i = 0 To cols.Count - 1
            cols(i).WriteValue(bw, values(i))
        Next
        W.Write(ms.ToArray())
    End Sub

    Public Sub ReturnStatus(value As Integer)
        W.Write(CByte(&H79)) : W.Write(value)
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, t As cls_tds_TYPE, value As Object)
        Dim ms As New MemoryStream
        Dim bw As New BinaryWriter(ms)
        t.WriteTypeInfo(bw)
        t.WriteValue(bw, value)
        W.Write(CByte(&HAC)) : W.Write(CUShort(ordinal)) : BVarChar(name) : W.Write(CByte(1))
        W.Write(0UI) : W.Write(CUShort(1))
        W.Write(ms.ToArray())
    End Sub

End Class
