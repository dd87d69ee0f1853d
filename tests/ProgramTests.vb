Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml
Imports Leistungsindex_Faker

' One class, so xunit runs the tests one after another: each uses the program's default frmMain.
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own instance and so its own random temporary folder, which keeps the file
    ''' one test saves from reaching another.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Climbs four levels up from the output folder to the stubs tree and takes the first XML file
    ''' there; if none exists, indexing the empty array throws before any test runs.
    ''' </summary>
    Private ReadOnly StubFile As String = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "Windows", "Performance", "WinSAT", "DataStore"), "*.xml")(0)

    ''' <summary>
    ''' The copy keeps the stub's file name, so the log text can be checked against that name.
    ''' </summary>
    Private ReadOnly XmlFile As String = Path.Combine(Folder, Path.GetFileName(StubFile))

    Public Sub New()
        Directory.CreateDirectory(Folder)
        File.Copy(StubFile, XmlFile)
        ' The folder is set with a trailing backslash, matching the form used for the missing
        ' folder.
        DataStoreFolder = Folder & "\"
        ' Clears LastXML, shared state that would otherwise carry over from an earlier test.
        LastXML = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is dropped before the folder is deleted.
        Form = Nothing
        Directory.Delete(Folder, True)
    End Sub

    ' Setting it to Nothing disposes the default form, so the next use gets a fresh one.
    Private Shared Property Form As frmMain
        Get
            Return Global.Leistungsindex_Faker.My.MyProject.Forms.frmMain
        End Get
        Set(ByVal Value As frmMain)
            Global.Leistungsindex_Faker.My.MyProject.Forms.frmMain = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the file from disk on each call, so it sees what the last save wrote; a missing
    ''' element makes InnerText throw.
    ''' </summary>
    Private Function Node(ByVal Name As String) As String
        Dim Doc As New XmlDocument
        Doc.Load(XmlFile)
        Return Doc.SelectSingleNode("//WinSPR/" & Name).InnerText
    End Function

    <Fact>
    Public Sub StartShowsTheFileValuesAndTheirLowest()
        ' As My.MyApplication.OnRun does: create the main form, then show it.
        Dim App = Global.Leistungsindex_Faker.My.MyProject.Application
        ' OnCreateMainForm and MainForm are non-public, so reflection reaches them.
        App.GetType().GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(App, Nothing)
        Dim Main As Form = App.GetType().GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(App)
        Assert.Same(Form, Main)
        Main.Show()

        Assert.Equal({"5.9", "3.4", "7.1", "4.0", "6.2"}, {Form.txtCPU.Text, Form.txtRAM.Text, Form.txtGraKa.Text, Form.txtGraKaGames.Text, Form.txtHDD.Text})
        ' The lowest of 5.9, 3.4, 7.1, 4.0 and 6.2 is 3.4.
        Assert.Equal("3.4", Form.lblAll.Text)
        Assert.Contains("Folgende Datei wird benutzt: " & Path.GetFileName(StubFile), Form.txtLog.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheBoxesAndTheNewLowest()
        Form.Show()
        Form.txtCPU.Text = "2.5"
        Form.txtRAM.Text = "5.5"
        Form.txtGraKa.Text = "4.5"
        Form.txtGraKaGames.Text = "6.5"
        Form.txtHDD.Text = "3.5"
        Form.Button1.PerformClick()

        ' The lowest of 2.5, 5.5, 4.5, 6.5 and 3.5 is 2.5, which becomes SystemScore.
        Assert.Equal("2.5", Node("SystemScore"))
        ' The single CPU box feeds three elements.
        Assert.Equal({"2.5", "2.5", "2.5"}, {Node("CpuScore"), Node("CPUSubAggScore"), Node("VideoEncodeScore")})
        Assert.Equal({"5.5", "4.5", "6.5", "3.5"}, {Node("MemoryScore"), Node("GraphicsScore"), Node("GamingScore"), Node("DiskScore")})
        Assert.Contains("Werte erfolgreich gespeichert!", Form.txtLog.Text)
    End Sub

    <Fact>
    Public Sub KeyFilterDropsLettersAndTurnsCommaIntoDot()
        Dim Press = Function(Key As Char) As KeyPressEventArgs
                        Dim e As New KeyPressEventArgs(Key)
                        ' OnKeyPress is protected, so it is called through reflection to run the
                        ' form's handlers; the returned args show Handled and the possibly
                        ' replaced KeyChar.
                        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form.txtCPU, {e})
                        Return e
                    End Function

        Assert.True(Press("a"c).Handled)
        Dim Comma = Press(","c)
        Assert.False(Comma.Handled)
        Assert.Equal("."c, Comma.KeyChar)
        Assert.False(Press("7"c).Handled)
        Assert.False(Press("."c).Handled)
    End Sub

    <Fact>
    Public Sub ErrorPathsAreLogged()
        DataStoreFolder = Path.Combine(Folder, "missing") & "\"
        Form.Show()
        Assert.Contains("Keine Leistungsindex-Dateien gefunden!", Form.txtLog.Text)
        ' A fresh form is needed so that the next Show reads the folder again.
        Form = Nothing

        ' A file that lacks DiskScore: reading stops there, and saving leaves the file as it was.
        Dim Lacking = File.ReadAllText(XmlFile).Replace("<DiskScore>6.2</DiskScore>", "")
        File.WriteAllText(XmlFile, Lacking)
        DataStoreFolder = Folder & "\"
        Form.Show()
        Assert.Contains("Fehler beim Auslesen der Werte!", Form.txtLog.Text)
        Form.txtCPU.Text = "1.0"
        Form.Button1.PerformClick()
        Assert.Contains("Fehler beim Speichern der Werte!", Form.txtLog.Text)
        ' The whole text is compared, so any partial write would fail here.
        Assert.Equal(Lacking, File.ReadAllText(XmlFile))
    End Sub

End Class
