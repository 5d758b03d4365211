Imports System.IO.Ports

''' <summary>
''' Očitanje težine s vage na serijskom portu za odabranu stavku računa. Vagi se šalje naredba iz
''' postavki (npr. "W" + Enter), a broj iz odgovora je količina. Rezultat za pozivatelja:
''' read_Data_KOLICINA = -1 kad vaga ne odgovori, 0 kad na vagi nema ništa, inače težina; ErrorText
''' nije prazan kad port ne radi ili odgovor nije broj.
''' </summary>
Public Class frm_Djelatnik_VAGA

    ''' <summary>
    ''' Holds the reading the caller uses after the dialog closes. It is -1 until a reading is done,
    ''' 0 for an empty scale, and the weight otherwise. Read_VAGA returns -2 together with a
    ''' non-empty ErrorText, so callers must check ErrorText first.
    ''' </summary>
    Public read_Data_KOLICINA As Double = -1
    ''' <summary>
    ''' StartOption_VAGANJE clears this before each reading, so it only ever describes the latest
    ''' attempt.
    ''' </summary>
    Public ErrorText As String = ""

    Private Var_Settings As cls_settings_vaga
    Private Var_ArtikalNaziv As String
    ''' <summary>
    ''' Koliko dugo se čeka na odgovor vage (ms).
    ''' </summary>
    Private Const VAGA_TIMEOUT_MS As Integer = 2000

    ''' <summary>
    ''' Display_GUI runs before SetAllStaticStrings. Any exception is logged and swallowed, so the
    ''' form can still open with only part of its setup done.
    ''' </summary>
    Sub New(ByVal inSettings As cls_settings_vaga, ByVal inArtikalNaziv As String)
        Try
            InitializeComponent()
            Var_Settings = inSettings
            Var_ArtikalNaziv = inArtikalNaziv
            Display_GUI()
            SetAllStaticStrings()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501180001" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The first reading starts only once the form is visible, so the user sees "Vaganje..." while
    ''' the port call blocks for up to the timeout.
    ''' </summary>
    Private Sub frm_Djelatnik_VAGA_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Try
            StartOption_VAGANJE()
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501180002" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ESC cancels with no reading returned, and ENTER repeats the reading. This is the same pair
    ''' of actions as the two buttons on non-PC installs.
    ''' </summary>
    Private Sub frm_Djelatnik_VAGA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            ElseIf e.KeyCode = Keys.Enter Then
                StartOption_VAGANJE()
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501180003" & vbNewLine & ex.ToString)
        End Try
    End Sub

    Public Sub SetAllStaticStrings()
        Me.Text = "VAGA"
        ' This is the only place that tolerates Var_Settings being Nothing. Read_VAGA and the beep
        ' check in StartOption_VAGANJE dereference it directly.
        lbl_main.Text = If(Var_Settings Is Nothing, "VAGA", Var_Settings.VagaType_Name)
        lbl_description.Text = Var_ArtikalNaziv
        lbl_stat1.Text = "Status:"
        lbl_stat2.Text = "Količina:"
        lbl_status.Text = ""
        lbl_kolicina.Text = ""
        lbl_F_options_1.Text = "ENTER - Ponovno vaganje    ESC - Izlaz"
        UltraButton_Ponovi.Text = "Ponovno vaganje"
    End Sub

    Private Sub Display_GUI()
        Try
            Me.BackColor = ObjSkin_FORMS.Form_BackColor
            SET_GUI_FORMS_LABEL_HEADLINE(lbl_main)
            SET_GUI_FORMS_LABEL_DESCRIPTION(lbl_description)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat1)
            SET_GUI_FORMS_LABEL_STATIC(lbl_stat2)
            SET_GUI_FORMS_LABEL_MAIN(lbl_status)
            SET_GUI_FORMS_LABEL_MAIN(lbl_kolicina)
            SET_GUI_FORMS_LABEL_F_OPTIONS(lbl_F_options_1)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Ponovi)
            SET_GUI_FORMS_ULTRA_BUTTON(UltraButton_Cancel)
            ' PC installs are driven by keys, described in lbl_F_options_1, so the buttons are
            ' hidden. Other installs show the buttons and hide the key hint.
            Dim IsPC As Boolean = (varConfig_LICENCE_WORK.var_PROGRAM_TYPE_ENUM = Enum_PROGRAM_TYPE.PC)
            UltraButton_Ponovi.Visible = Not IsPC
            UltraButton_Cancel.Visible = Not IsPC
            lbl_F_options_1.Visible = IsPC
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501180004" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Both buttons share this handler and are told apart by their control Name string, so renaming
    ''' UltraButton_Ponovi would send it to the Cancel branch.
    ''' </summary>
    Private Sub UltraButton_MAIN_Click(sender As System.Object, e As System.EventArgs) Handles UltraButton_Ponovi.Click, UltraButton_Cancel.Click
        Try
            If DirectCast(sender, Infragistics.Win.Misc.UltraButton).Name = "UltraButton_Ponovi" Then
                StartOption_VAGANJE()
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            mod_log_ErrorFileWrite("2501180005" & vbNewLine & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Jedno očitanje. Ispravna težina (veća od nule) zatvara formu s OK; inače forma ostaje otvorena
    ''' s porukom, a ENTER ponavlja vaganje.
    ''' </summary>
    Public Sub StartOption_VAGANJE()
        ' Refresh and DoEvents repaint the status before Read_VAGA blocks the UI thread. Without
        ' them the old text would stay on screen for the whole wait.
        lbl_status.Text = "Vaganje..."
        lbl_kolicina.Text = ""
        Me.Refresh()
        Application.DoEvents()

        ErrorText = ""
        read_Data_KOLICINA = Read_VAGA(Var_Settings)

        ' The order of checks matters. Errors come back as -2, which matches neither -1 nor 0, so
        ' ErrorText must be tested first or the error value would be accepted as a weight.
        If ErrorText <> "" Then
            lbl_status.Text = ErrorText
            SET_GUI_FORMS_LABEL_ERROR(lbl_status)
        ElseIf read_Data_KOLICINA = -1 Then
            lbl_status.Text = "Vaga ne odgovara"
            SET_GUI_FORMS_LABEL_ERROR(lbl_status)
        ElseIf read_Data_KOLICINA = 0 Then
            lbl_status.Text = "Na vagi nema ništa"
            SET_GUI_FORMS_LABEL_ERROR(lbl_status)
        Else
            lbl_status.Text = "OK"
            SET_GUI_FORMS_LABEL_OK(lbl_status)
            ' The weight is shown with three decimals, for example 1.5 becomes "1.500", with the
            ' decimal separator of the current culture.
            lbl_kolicina.Text = read_Data_KOLICINA.ToString("0.000")
            If Var_Settings.Zvucni_Signal Then mod_Audio_PLAY_BEEP_X_1()
            Me.Refresh()
            ' Setting DialogResult closes the modal form with OK. The caller then takes
            ' read_Data_KOLICINA.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Šalje naredbu vagi i čita jedan redak odgovora. Vraća težinu, 0 za praznu vagu ili -1 kad
    ''' odgovora nema. Greška porta ili odgovor bez broja postavljaju ErrorText (i vraćaju -2).
    ''' </summary>
    Private Function Read_VAGA(ByVal inSettings As cls_settings_vaga) As Double
        ' The port name is built from the configured number, for example 3 gives "COM3". The Linux
        ' fallback below looks for a file with exactly this name, relative to the current
        ' directory.
        Dim portName As String = "COM" & inSettings.com_port_NUMBER.ToString
        Dim port As SerialPort = Nothing
        Dim stream As System.IO.Stream = Nothing
        Try
            ' Parity and stop bits are fixed at None and One. Only the speed and the data bits
            ' come from the settings.
            port = New SerialPort(portName, inSettings.com_port_SPEED, Parity.None, inSettings.com_port_DATA_BITS, StopBits.One)
            port.Encoding = System.Text.Encoding.ASCII
            port.ReadTimeout = VAGA_TIMEOUT_MS
            port.WriteTimeout = VAGA_TIMEOUT_MS
            port.Open()
            ' Bytes left over from an earlier exchange are discarded, so the line read below
            ' answers this command only.
            port.DiscardInBuffer()
            ' From here on both paths work on a plain Stream, so the send and read code is the
            ' same for SerialPort and for the file fallback.
            stream = port.BaseStream
        Catch ex As Exception
            ' With port set to Nothing, the Finally block closes the FileStream instead of the
            ' port.
            port = Nothing
            ' Na Linuxu se virtualni serijski port (pty) ne može otvoriti kao SerialPort jer nema
            ' modemskih linija; takav uređaj čita se i piše kao datoteka istog imena.
            If System.IO.Path.DirectorySeparatorChar = "/"c AndAlso System.IO.File.Exists(portName) Then
                Try
                    stream = New System.IO.FileStream(portName, System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, System.IO.FileShare.ReadWrite)
                Catch ex2 As Exception
                    ErrorText = ex2.Message
                    Return -2
                End Try
            Else
                ErrorText = ex.Message
                Return -2
            End If
        End Try

        Try
            ' The command is sending_TEXT (Nothing counts as empty) plus an optional CR and an
            ' optional LF. For example, "W" with both flags set becomes three ASCII bytes, W CR
            ' LF.
            Dim cmd As String = If(inSettings.sending_TEXT, "")
            If inSettings.sending_USE_ENTER Then cmd &= vbCr
            If inSettings.sending_USE_WRITE_LINE Then cmd &= vbLf
            Dim cmdBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(cmd)
            stream.Write(cmdBytes, 0, cmdBytes.Length)
            stream.Flush()

            ' Odgovor se skuplja do kraja retka ili do isteka vremena.
            Dim answer As New System.Text.StringBuilder
            ' A VB upper bound of 255 gives a 256-byte buffer.
            Dim buf(255) As Byte
            Dim sw As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
            ' At most one read is outstanding. It is cleared after each completed chunk and
            ' started again at the top of the loop.
            Dim pending As Threading.Tasks.Task(Of Integer) = Nothing
            Do While sw.ElapsedMilliseconds < VAGA_TIMEOUT_MS
                If pending Is Nothing Then pending = stream.ReadAsync(buf, 0, buf.Length)
                ' The wait is capped at the time left, but never less than 1 ms. For example,
                ' after 1850 ms it waits at most 150 ms. When the wait times out, the loop ends
                ' with whatever text has arrived.
                If Not pending.Wait(CInt(Math.Max(1, VAGA_TIMEOUT_MS - sw.ElapsedMilliseconds))) Then Exit Do
                Dim n As Integer = pending.Result
                pending = Nothing
                ' A zero-byte read means the stream has ended, so reading stops.
                If n <= 0 Then Exit Do
                answer.Append(System.Text.Encoding.ASCII.GetString(buf, 0, n))
                Dim txtSoFar As String = answer.ToString
                ' Reading stops at the first line end, but only once the text has visible content.
                ' A bare CR LF followed by "12,5 kg" CR LF keeps reading until the weight arrives.
                If (txtSoFar.Contains(vbCr) OrElse txtSoFar.Contains(vbLf)) AndAlso txtSoFar.Trim <> "" Then Exit Do
            Loop

            Dim txt As String = answer.ToString.Trim
            ' Silence, or only whitespace, within the timeout is reported as -1 ("Vaga ne
            ' odgovara") and leaves ErrorText empty.
            If txt = "" Then Return -1

            ' The first signed number in the reply is taken. For example, "  +0012,50 kg" matches
            ' "+0012,50", and "N 0.000 kg" gives 0, which means an empty scale.
            Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(txt, "[-+]?\d+([.,]\d+)?")
            If Not m.Success Then
                ErrorText = "Neispravan odgovor vage: " & txt
                Return -2
            End If
            ' A decimal comma is turned into a point and the value is parsed with the invariant
            ' culture, so "+0012,50" gives 12.5 whatever the PC's regional settings are.
            Return Double.Parse(m.Value.Replace(","c, "."c), Globalization.CultureInfo.InvariantCulture)
        Catch ex As Exception
            ErrorText = ex.Message
            Return -2
        Finally
            ' Exactly one of the two resources is closed: the SerialPort if it was opened,
            ' otherwise the fallback FileStream.
            If port IsNot Nothing Then
                If port.IsOpen Then port.Close()
            ElseIf stream IsNot Nothing Then
                stream.Close()
            End If
        End Try
    End Function

End Class
