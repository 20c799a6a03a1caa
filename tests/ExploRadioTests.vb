''' <summary>
''' One class, so xunit runs these one after another: they share the current folder, APPPATH, the
''' culture and the stored settings, and each test puts them back.
''' </summary>
Public Class ExploRadioTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so these capture the real folder,
    ''' culture, stored language and APPPATH before the constructor changes them.
    ''' </summary>
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    Private ReadOnly oldCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly oldLanguage As String = GetSetting("radio", "settings", "language", "")
    Private ReadOnly oldAppPath As Object = APPPATH
    ''' <summary>
    ''' xunit builds a new instance for each test, so each test gets its own random temp folder.
    ''' </summary>
    Private ReadOnly tmp As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly app As String = Path.Combine(tmp, "app")

    Public Sub New()
        Directory.CreateDirectory(app)
        Environment.CurrentDirectory = tmp
        APPPATH = app
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        ' Clearing the stored language makes GetSprache follow the en-US culture, so the first
        ' test expects "Channel".
        StoreLanguage(Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Dropping the default instance makes the next ShowForm1 create a new Form1, so its Load
        ' runs again.
        Global.ExploRadio.My.MyProject.Forms.Form1 = Nothing
        StoreLanguage(oldLanguage)
        Thread.CurrentThread.CurrentCulture = oldCulture
        Environment.CurrentDirectory = oldDir
        APPPATH = oldAppPath
        ' This runs after the current folder is restored, because the current folder pointed into
        ' tmp.
        Directory.Delete(tmp, True)
    End Sub

    Private Shared Sub StoreLanguage(ByVal value As String)
        ' In VB, Nothing equals "", so Nothing goes to the delete branch. DeleteSetting raises an
        ' error for a missing setting, so it is called only when a value exists.
        If value <> "" Then
            SaveSettings("language", value)
        ElseIf GetSetting("radio", "settings", "language", "") <> "" Then
            DeleteSetting("radio", "settings", "language")
        End If
    End Sub

    Private Shared Function ShowForm1() As Form1
        ' Reading the default instance creates the form, and Show raises Load, so Load's steps
        ' finish before any assertion.
        Dim f As Form1 = Global.ExploRadio.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub StartCreatesDefaultPresetsAndFillsChannelMenu()
        Dim f As Form1 = ShowForm1()

        Assert.Equal({"Progressive House", "Jazz", "Metal", "Volksmusik", "Rap", "Schranz", "Classic"}, File.ReadAllLines(Path.Combine(app, "presets.txt")))
        Assert.Equal("Channel", f.mnuPresets.Text)
        Assert.Equal("0: Progressive House", f.mnuPr0.Text)
        Assert.Equal("3: Volksmusik", f.mnuPr3.Text)
        Assert.Equal("6: Classic", f.mnuPr6.Text)
    End Sub

    <Fact>
    Public Sub UserPresetsStayAndOnlyTheFirstTenReachTheMenu()
        ' The twelve lines P0 to P11 are joined by CRLF with no trailing newline, so the
        ' exact-text check shows the file was not rewritten.
        Dim text As String = String.Join(vbCrLf, Enumerable.Range(0, 12).Select(Function(i) "P" & i))
        File.WriteAllText(Path.Combine(app, "presets.txt"), text)

        Dim f As Form1 = ShowForm1()

        Assert.Equal(text, File.ReadAllText(Path.Combine(app, "presets.txt")))
        Assert.Equal("0: P0", f.mnuPr0.Text)
        Assert.Equal("9: P9", f.mnuPr9.Text)

        ' A presets file that cannot be written, as on the first start, leaves the menu as it is.
        APPPATH = Path.Combine(tmp, "missing")
        tPRESETS = Nothing
        LadePresetsMenus()
        Assert.Equal("0: P0", f.mnuPr0.Text)
    End Sub

    <Fact>
    Public Sub AutostartItemTurnsTheRunValueOnAndOff()
        ' The Run value is named after the product name, and an existing value is put back in
        ' Finally. Without one, the second click leaves autostart off.
        Dim run As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Dim name As String = Global.ExploRadio.My.MyProject.Application.Info.ProductName
        Dim old As Object = run.GetValue(name)
        Try
            If old IsNot Nothing Then run.DeleteValue(name)
            Dim f As Form1 = ShowForm1()

            f.mnuAutostart.PerformClick()
            Assert.Equal(1, IsAutorun())
            Assert.True(f.mnuAutostart.Checked)

            f.mnuAutostart.PerformClick()
            Assert.Equal(0, IsAutorun())
            Assert.False(f.mnuAutostart.Checked)
        Finally
            If old IsNot Nothing Then run.SetValue(name, old)
        End Try
    End Sub

    <Fact>
    Public Sub StoredLanguageWinsAndUnknownCultureFallsBackToEnglish()
        ' A stored "de" wins over the en-US culture.
        SaveSettings("language", "de")
        GetSprache()
        Assert.Equal("Kanal", lng_presets)

        StoreLanguage(Nothing)
        ' With nothing stored, an unlisted culture such as fr-FR gives the English texts.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        GetSprache()
        Assert.Equal("Channel", lng_presets)
    End Sub

    <Fact>
    Public Sub TextHelpers()
        ' 124 is the code for "|". GetX returns the second field, "" when there is no separator,
        ' and "b" even with only two fields.
        Assert.Equal("b", GetX("a|b|c", 124))
        Assert.Equal("", GetX("abc", 124))
        Assert.Equal("b", GetX("a|b", 124))
        Assert.Equal("hi", CutString("<b>hi</b>", "<b>", "</b>"))
        Assert.Equal("", CutString("</b>hi</b>", "", "</b>"))
        Assert.Equal("0:45", CStr(ConvertTime(45)))
        Assert.Equal("1:00", CStr(ConvertTime(60)))
        ' 3725 seconds is 1 h 2 min 5 s, and the result shows only "2:05".
        Assert.Equal("2:05", CStr(ConvertTime(3725)))
    End Sub

    <Fact>
    Public Sub FileHelpers()
        ' A missing folder gives an empty collection rather than an error.
        Assert.Equal(0, GetFiles(Path.Combine(tmp, "missing")).Count)

        Dim dir As String = Directory.CreateDirectory(Path.Combine(tmp, "two")).FullName
        File.WriteAllText(Path.Combine(dir, "a.txt"), "radio")
        File.WriteAllText(Path.Combine(dir, "b.txt"), "")
        Dim found As Collection = GetFiles(dir)
        ' Sorting the names makes the check ignore listing order. The empty b.txt is still listed.
        Assert.Equal({"a.txt", "b.txt"}, found.Cast(Of String)().Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))

        ' DownloadFile is given a file URI, and the relative target lands in the current folder,
        ' tmp.
        DownloadFile(New Uri(Path.Combine(dir, "a.txt")).AbsoluteUri, "copy.txt")
        Assert.Equal("radio", File.ReadAllText("copy.txt"))
    End Sub
End Class
