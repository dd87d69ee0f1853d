' Reads and writes the WinSAT score XML in the Windows performance data store, and supplies the
' log helper the form uses. ListXMLs scans the folder and stores a file name in the shared
' LastXML. ReadValues and SaveValues both open DataStoreFolder plus LastXML, so they depend on
' ListXMLs having run first.
Imports System.Xml

Module mdlFileHandling

    ''' <summary>
    ''' The path ends with a backslash, so a bare file name can be appended directly.
    ''' </summary>
    Public DataStoreFolder As String = System.Environment.GetEnvironmentVariable("WINDIR") & "\Performance\WinSAT\DataStore\"
    ''' <summary>
    ''' This holds only the file name, not the path. It stays Nothing when the folder is missing or
    ''' holds no XML file.
    ''' </summary>
    Public LastXML As String

    Public Sub ListXMLs()
        Dim MyXML As System.Collections.ObjectModel.ReadOnlyCollection(Of String)

        Try
            If My.Computer.FileSystem.DirectoryExists(DataStoreFolder) = True Then
                Application.DoEvents()

                MyXML = My.Computer.FileSystem.GetFiles(DataStoreFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.xml")

                ' Each pass overwrites LastXML, so the name kept is the last one GetFiles
                ' returned. DoEvents lets the log box repaint between entries.
                For i = 1 To MyXML.Count
                    AddLog("Datei gefunden: " & My.Computer.FileSystem.GetFileInfo(MyXML(i - 1)).Name)
                    LastXML = My.Computer.FileSystem.GetFileInfo(MyXML(i - 1)).Name
                    Application.DoEvents()
                Next

                AddLog("Folgende Datei wird benutzt: " & LastXML)
            Else
                AddLog("Keine Leistungsindex-Dateien gefunden!")
            End If
        Catch ex As Exception
            AddLog("Unbekannter Fehler beim Auflisten der Leistungsindex-Dateien!")
        End Try

        MyXML = Nothing
    End Sub

    Public Sub AddLog(ByVal Entry As String)
        ' New entries are prepended, so the newest line is on top.
        frmMain.txtLog.Text = "[" & FormatDateTime(Date.Now, DateFormat.LongTime) & "] : " & Entry & vbNewLine & frmMain.txtLog.Text
    End Sub

    Public Function SaveValues() As Int32
        On Error GoTo ErrorHandler

        Dim ScoreNode As XmlNode
        Dim Xml_Doc As New System.Xml.XmlDocument
        ' Without a resolver, external DTDs or entities named in the file are not fetched while
        ' loading.
        Xml_Doc.XmlResolver = Nothing
        Xml_Doc.Load(DataStoreFolder & LastXML)

        ' A missing node leaves ScoreNode as Nothing, the assignment raises, and control jumps to ErrorHandler
        ' before Save, so the file is not written.
        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/SystemScore")
        ScoreNode.InnerText = frmMain.lblAll.Text

        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/CpuScore")
        ScoreNode.InnerText = frmMain.txtCPU.Text

        ' One CPU box feeds three nodes here, while ReadValues reads back only CpuScore.
        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/CPUSubAggScore")
        ScoreNode.InnerText = frmMain.txtCPU.Text

        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/VideoEncodeScore")
        ScoreNode.InnerText = frmMain.txtCPU.Text

        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/MemoryScore")
        ScoreNode.InnerText = frmMain.txtRAM.Text

        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/GraphicsScore")
        ScoreNode.InnerText = frmMain.txtGraKa.Text

        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/GamingScore")
        ScoreNode.InnerText = frmMain.txtGraKaGames.Text

        ScoreNode = Xml_Doc.SelectSingleNode("//WinSPR/DiskScore")
        ScoreNode.InnerText = frmMain.txtHDD.Text

        Xml_Doc.Save(DataStoreFolder & LastXML)

        ScoreNode = Nothing
        Xml_Doc = Nothing

        Return 1
ErrorHandler:
        Return 2
    End Function

    Public Function ReadValues() As Int32
        On Error GoTo ErrorHandler

        Dim Xml_Doc As New System.Xml.XmlDocument
        Xml_Doc.XmlResolver = Nothing
        Xml_Doc.Load(DataStoreFolder & LastXML)

        'Get Values
        frmMain.lblAll.Text = Xml_Doc.SelectSingleNode("//WinSPR/SystemScore").InnerText
        frmMain.txtCPU.Text = Xml_Doc.SelectSingleNode("//WinSPR/CpuScore").InnerText
        frmMain.txtRAM.Text = Xml_Doc.SelectSingleNode("//WinSPR/MemoryScore").InnerText
        frmMain.txtGraKa.Text = Xml_Doc.SelectSingleNode("//WinSPR/GraphicsScore").InnerText
        frmMain.txtGraKaGames.Text = Xml_Doc.SelectSingleNode("//WinSPR/GamingScore").InnerText
        frmMain.txtHDD.Text = Xml_Doc.SelectSingleNode("//WinSPR/DiskScore").InnerText

        Xml_Doc = Nothing

        Exit Function
ErrorHandler:
        ' An error leaves the controls assigned so far filled and the rest unchanged. The function
        ' result is never assigned, so it is 0.
        Call AddLog("Fehler beim Auslesen der Werte!")
    End Function
End Module
