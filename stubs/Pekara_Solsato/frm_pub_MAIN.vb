' Stand-in for BluePOSM_Pekara_Solsato.frm_pub_MAIN, the main window of the bakery module (customer assembly, not to
' be had here). The program fills mod_public and shows this form modally without a border; it shows the settings it
' received (no passwords), checks the connections to the program's database and the bakery's external database on
' request, and closes with Izlaz or Escape (its cancel button).
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms

Public Class frm_pub_MAIN
    Inherits Form

    Friend WithEvents lbl_main As Label
    Friend WithEvents txt_Info As TextBox
    Friend WithEvents btn_ProvjeraVeze As Button
    Friend WithEvents btn_Izlaz As Button

    Public Sub New()
        Me.Text = "Pekara - centrala"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(640, 420)

        lbl_main = New Label With {.Name = "lbl_main", .Text = "PEKARA - CENTRALA", .Dock = DockStyle.Top, .Height = 40,
            .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold)}
        txt_Info = New TextBox With {.Name = "txt_Info", .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill,
            .Font = New Font(FontFamily.GenericMonospace, 10)}
        Dim pnl_Buttons As New Panel With {.Dock = DockStyle.Bottom, .Height = 50, .Width = 640}
        btn_ProvjeraVeze = New Button With {.Name = "btn_ProvjeraVeze", .Text = "Provjera veze", .Size = New Size(150, 36), .Location = New Point(10, 7)}
        btn_Izlaz = New Button With {.Name = "btn_Izlaz", .Text = "Izlaz", .Size = New Size(150, 36), .Location = New Point(480, 7),
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right, .DialogResult = DialogResult.Cancel}
        pnl_Buttons.Controls.Add(btn_ProvjeraVeze)
        pnl_Buttons.Controls.Add(btn_Izlaz)

        Me.Controls.Add(txt_Info)
        Me.Controls.Add(pnl_Buttons)
        Me.Controls.Add(lbl_main)
        Me.CancelButton = btn_Izlaz
    End Sub

    Private Sub frm_pub_MAIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txt_Info.Text = Get_Settings_Text()
    End Sub

    Private Sub btn_ProvjeraVeze_Click(sender As Object, e As EventArgs) Handles btn_ProvjeraVeze.Click
        Me.Cursor = Cursors.WaitCursor
        txt_Info.AppendText(vbCrLf & "Baza programa: " & Get_Connection_Status(PubVar_settings_CONN_STRING_BLUE_POS))
        txt_Info.AppendText(vbCrLf & "Vanjska baza: " & Get_Connection_Status(PubVar_settings_CONN_STRING_EXTERNAL))
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Postavke koje je program upisao u mod_public, bez lozinki.
    ''' </summary>
    Private Function Get_Settings_Text() As String
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("Program ID:      " & PubVar_settings_PROGRAM_ID)
        sb.AppendLine("Tip programa:    " & PubVar_settings_BLUE_POS_TYPE)
        sb.AppendLine("Demo:            " & If(PubVar_settings_IS_DEMO, "DA", "NE"))
        sb.AppendLine("Baza programa:   " & Get_Connection_Description(PubVar_settings_CONN_STRING_BLUE_POS))
        sb.AppendLine("Vanjska baza:    " & Get_Connection_Description(PubVar_settings_CONN_STRING_EXTERNAL))
        If PubVar_settings_WorkHour_IS_USED Then
            sb.AppendLine("Radno vrijeme:   " & PubVar_settings_WorkHour_PERIOD_1_HOUR_START & "-" & PubVar_settings_WorkHour_PERIOD_1_HOUR_END &
                          " i " & PubVar_settings_WorkHour_PERIOD_2_HOUR_START & "-" & PubVar_settings_WorkHour_PERIOD_2_HOUR_END & " h")
        Else
            sb.AppendLine("Radno vrijeme:   ne koristi se")
        End If
        Return sb.ToString
    End Function

    Private Function Get_Connection_Description(inConnString As String) As String
        Try
            Dim csb As New SqlConnectionStringBuilder(inConnString)
            Return csb.DataSource & " / " & csb.InitialCatalog & " (" & csb.UserID & ")"
        Catch ex As Exception
            Return "neispravna veza (" & ex.Message & ")"
        End Try
    End Function

    Private Function Get_Connection_Status(inConnString As String) As String
        Try
            Using conn As New SqlConnection(inConnString)
                conn.Open()
                Return "veza u redu (" & conn.Database & ")"
            End Using
        Catch ex As Exception
            Return "nema veze: " & ex.Message
        End Try
    End Function

End Class
