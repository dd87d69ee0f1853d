''' <summary>
''' Form that loads the WinSAT score values into five text boxes, keeps the overall label lblAll in
''' step with them, and writes them back on request. On load, ListXMLs must run before ReadValues.
''' Typing in any score box passes through txt_KeyPress for filtering and txt_TextChanged for
''' recomputing lblAll. Button1 hands the values to SaveValues and logs the code it returns.
''' </summary>
Public Class frmMain

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddLog("Leistungsindex-Faker erfolgreich gestartet")
        AddLog("HAFTUNGSAUSSCHLUSS: für etwaige Datenverluste oder Defekte wird keine Haftung übernommen!")
        AddLog("Leistungsindex-Ordner gefunden (" & DataStoreFolder & ")")
        AddLog("Leistungsindex-Dateien auflisten [START]")
        ' ListXMLs sets LastXML, and ReadValues builds its file path from it, so this order is
        ' required.
        ListXMLs()
        AddLog("Leistungsindex-Dateien auflisten [STOP]")
        AddLog("Bisherige Werte auslesen [START]")
        ReadValues()
        AddLog("Bisherige Werte auslesen [STOP]")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' SaveValues returns 1 when the file was written and 2 when any step raised an error.
        Select Case SaveValues()
            Case 1
                AddLog("Werte erfolgreich gespeichert!")
            Case 2
                AddLog("Fehler beim Speichern der Werte!")
            Case Else
                AddLog("Unbekannter Fehler beim Speichern!")
        End Select
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://homepage.example/projekte/leistungsindexfaker/")
    End Sub

    Private Sub txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHDD.KeyPress, txtGraKaGames.KeyPress, txtGraKa.KeyPress, txtRAM.KeyPress, txtCPU.KeyPress
        ' A key goes through when it is '.', a digit or backspace (code 8). A comma (44) is
        ' rewritten to '.', so typing 5,9 gives 5.9. Any other key is swallowed by setting
        ' Handled.
        If Not Asc(e.KeyChar) = 46 Then
            If Not Asc(e.KeyChar) >= 48 Or Not Asc(e.KeyChar) <= 57 Then
                If Not Asc(e.KeyChar) = 8 Then
                    If Asc(e.KeyChar) = 44 Then
                        e.KeyChar = "."
                    Else
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MessageBox.Show("Der Sinn dieses Tools ist schnell erklärt:" & vbNewLine & vbNewLine & "Vista und einige Programme orientieren sich am Leistungsindex um ihre Funktionalität an den Rechner anzupassen. Das kann ungewünschte Folgen haben:" & vbNewLine & vbNewLine & "* Programme haben keine Designeffeke" & vbNewLine & "* Programme senden nervige Leistungswarnungen aus" & vbNewLine & "* Spiele setzen die Grafik herab" & vbNewLine & "* etc", "Sinn?", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHDD.TextChanged, txtGraKaGames.TextChanged, txtGraKa.TextChanged, txtCPU.TextChanged, txtRAM.TextChanged
        On Error GoTo ErrorHandler

        ' The values are compared as text, not as numbers, and the first entry after sorting is
        ' shown. For 5.9, 4.2, 3.1, 5.0 and 5.9, the label shows 3.1.
        Dim SystemScore() As String = {txtCPU.Text, txtRAM.Text, txtGraKa.Text, txtGraKaGames.Text, txtHDD.Text}

        Array.Sort(SystemScore)
        lblAll.Text = SystemScore(0)

        Exit Sub
ErrorHandler:
        ' Any runtime error in this handler sets the label to 0.0.
        lblAll.Text = "0.0"
    End Sub

End Class
