''' <summary>
''' Holds the program-wide state that the forms read and write, plus small helpers for files,
''' settings and text. Paths are anchored at the startup folder. The preset list flows from
''' presets.txt through LadePresets into tPRESETS, and LadePresetsMenus then copies it onto the
''' numbered preset menu items of Form1. Autorun is switched by a value named after the product
''' under the current user's Run key. Settings persist through the Visual Basic SaveSetting store
''' under "radio"/"settings", and Speichern and Laden write and read whole text files.
''' </summary>
Module AppState
    ''' <summary>
    ''' Declared without a type, so the field is Object; it holds the path of fach.dat inside the
    ''' dat subfolder of the startup folder.
    ''' </summary>
    Public FACHFILE = Application.StartupPath & "\dat\fach.dat"
    Public APPPATH = Application.StartupPath
    Public CURRENTFACHFILE As String
    Public CURRENTFACH As String
    Public DatPath = Application.StartupPath & "\dat\"
    ''' <summary>
    ''' Built once, when the module is first touched, as day-month-year with no zero padding. It is
    ''' not refreshed, so it keeps the start day if the app runs past midnight.
    ''' </summary>
    Public HEUTE As String = System.DateTime.Now.Day & "-" & System.DateTime.Now.Month & "-" & System.DateTime.Now.Year
    Public CURRENTFACHPATH As String
    Public CURRENTCARD As Long
    Public EditCardMode As Boolean
    Public SELECTEDPIC As String
    Public CKEY As String
    Public CURRENTPICPATH As String
    Public PlayTime As DateTime
    Public vivi As Boolean = False
    Public SELITEM As Integer = 0
    Public SELITEM_LAST As Integer = 1
    Public isNewSong As Boolean = True
    Public ShowListe As Boolean = False
    Public DontClose As Boolean = False
    Public PID As String = ""
    Public WERBETEXT As String = ""
    Public WERBELINK As String = ""
    Public CURSTATION As String = ""
    Public UsePlayNr As Integer = 1
    Public ReturnCode As Integer '// EPG Kanal
    Public CurrentVolume As Integer
    Public FirstStart As Boolean = True
    Public BleibOben As Boolean = False
    Public iTrans As Integer = 100
    Public GestopptByUser As Boolean = False
    Public FORCED As Integer = 0
    Public APPVERSION As Long = 1015
    Public MeineFarbe As Color
    Public UpdateValue As Long
    Public ShowMeUpdate As Boolean = False
    Public IsAdmin As Boolean = False
    Public TodayListeners As Long
    Sub LadePresets()

        ' Any failure is swallowed, leaving tPRESETS unchanged, or empty on the first call.
        Try
            Dim alltext As String = ""
            Dim line As String
            ' The presets file sits directly in the startup folder, not in the dat subfolder.
            Dim presetsFile As String = System.IO.Path.Combine(APPPATH, "presets.txt")
            '// Datei nicht vorhanden? neu erstellen! 
            If System.IO.File.Exists(presetsFile) = False Then
                ' The defaults are joined by CRLF with no trailing line break, so splitting them
                ' later gives exactly seven entries.
                Speichern(presetsFile, "Progressive House" + vbCrLf + "Jazz" + vbCrLf + "Metal" + vbCrLf + "Volksmusik" + vbCrLf + "Rap" + vbCrLf + "Schranz" + vbCrLf + "Classic")
            End If

            If System.IO.File.Exists(presetsFile) = True Then
                alltext = Laden(presetsFile)
                ' The text is split only on CRLF. A trailing line break leaves a final empty
                ' entry, and a file with LF-only line ends becomes one single entry.
                tPRESETS = Split(alltext, vbCrLf)

                For Each line In tPRESETS

                    '// Kanal 0 - 9
                Next line

            End If

        Catch ex As Exception
            If tPRESETS Is Nothing Then tPRESETS = New String() {}
        End Try
    End Sub
    ''' <summary>
    ''' Only the first ten presets reach the menus, and menu items past the last preset keep their
    ''' old text.
    ''' </summary>
    Sub LadePresetsMenus()
        ' The list is reloaded from disk on every call, so edits to presets.txt show up the next
        ' time the menus are filled.
        LadePresets()
        Dim i As Integer = 0
        Dim line As String
        For Each line In tPRESETS
            ' Form1 here is the default form instance. The entry at file position i goes to
            ' mnuPr{i} with the digit i as prefix, so the third line in the file becomes "2: "
            ' plus its text.
            If i = 0 Then Form1.mnuPr0.Text = "0: " & line
            If i = 1 Then Form1.mnuPr1.Text = "1: " & line
            If i = 2 Then Form1.mnuPr2.Text = "2: " & line
            If i = 3 Then Form1.mnuPr3.Text = "3: " & line
            If i = 4 Then Form1.mnuPr4.Text = "4: " & line
            If i = 5 Then Form1.mnuPr5.Text = "5: " & line
            If i = 6 Then Form1.mnuPr6.Text = "6: " & line
            If i = 7 Then Form1.mnuPr7.Text = "7: " & line
            If i = 8 Then Form1.mnuPr8.Text = "8: " & line
            If i = 9 Then Form1.mnuPr9.Text = "9: " & line
            i = i + 1
        Next line
    End Sub
    ''' <summary>
    ''' The array stays Nothing until LadePresets first runs; LadePresetsMenus relies on that call
    ''' coming first.
    ''' </summary>
    Public tPRESETS() As String
    Sub AddToAutorun()
        Dim key As Microsoft.Win32.RegistryKey
        ' CreateSubKey opens the key if it exists and creates it otherwise, and either way it
        ' returns it writable. The executable path is wrapped in quotes so a path with spaces
        ' still starts at logon.
        key = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        key.SetValue(My.Application.Info.ProductName, """" & Reflection.Assembly.GetEntryAssembly.Location & """")
        key.Close()
    End Sub
    Sub RemoveAutorun()
        Dim sKey As Microsoft.Win32.RegistryKey
        sKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        ' DeleteValue with only a name throws when the value is absent, so callers should check
        ' IsAutorun first.
        sKey.DeleteValue(My.Application.Info.ProductName)
        sKey.Close()
    End Sub
    ''' <summary>
    ''' Returns 1 when an autorun value is present and 0 otherwise, as an Integer rather than a
    ''' Boolean.
    ''' </summary>
    Function IsAutorun() As Integer
        Dim sKey As Microsoft.Win32.RegistryKey
        sKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Dim sValue As String = ""
        ' A missing value yields the default "", so a value stored with empty data also counts as
        ' absent.
        sValue = sKey.GetValue(My.Application.Info.ProductName, "")
        sKey.Close()
        If sValue = "" Then
            '// nicht vorhanden!
            Return 0
        Else
            '// vorhanden!
            Return 1
        End If

    End Function
    ''' <summary>
    ''' Values are stored as strings in the per-user Visual Basic program settings; LoadSettings
    ''' reads them back with the same application and section names.
    ''' </summary>
    Sub SaveSettings(ByVal key As String, ByVal value As String)
        Call SaveSetting("radio", "settings", key, value)
    End Sub
    ''' <summary> Loads a setting from the registry if it exists; if it doesn't exist, returns the specified default value </summary>
    Function LoadSettings(ByVal key As String, ByVal def As String) As String
        Return GetSetting("radio", "settings", key, def)
    End Function
    ''' <summary>
    ''' FileMode.Create truncates an existing file, so the whole file is replaced by DAT. Closing
    ''' the writer flushes the buffered text.
    ''' </summary>
    Sub Speichern(ByVal FN As String, ByVal DAT As String)
        Dim aFile As System.IO.FileStream
        Dim oWriter As System.IO.StreamWriter

        aFile = New System.IO.FileStream(FN, IO.FileMode.Create, IO.FileAccess.Write)
        oWriter = New IO.StreamWriter(aFile)
        oWriter.Write(DAT)
        oWriter.Close()
        aFile.Close()
    End Sub
    ''' <summary>
    ''' FileMode.Open throws when the file is missing, which is why LadePresets checks for it first.
    ''' The whole file comes back as one string.
    ''' </summary>
    Function Laden(ByVal FN As String) As String
        Dim oReader As System.IO.StreamReader
        Dim aFile As System.IO.FileStream
        Dim LDat As String = ""

        aFile = New System.IO.FileStream(FN, IO.FileMode.Open, IO.FileAccess.Read)
        oReader = New System.IO.StreamReader(aFile)

        LDat = oReader.ReadToEnd
        oReader.Close()
        aFile.Close()
        Return LDat
    End Function
    ''' <summary>
    ''' The count includes this process, so more than one means another instance is running. Any
    ''' other program with the same process name also counts.
    ''' </summary>
    Sub CheckDuplicateApp()
        If System.Diagnostics.Process.GetProcessesByName( _
          System.Diagnostics.Process.GetCurrentProcess.ProcessName).Length > 1 Then
            Application.Exit()
        End If
    End Sub
    ''' <summary>
    ''' Both parameters are untyped: d is searched as text, and t must be a character code that Chr
    ''' accepts.
    ''' </summary>
    Function GetX(ByVal d, ByVal t) As String
        Dim ret As String
        Dim sr1 As Integer = 0
        Dim sr2 As Integer = 0

        ' Returns the text between the first two Chr(t) characters, so "a|b|c" with t = 124 gives
        ' "b". With no marker the result is "", and with one it is the text after it.
        sr1 = InStr(1, d, Chr(t))
        If sr1 = 0 Then Return ""
        sr2 = InStr(sr1 + 1, d, Chr(t))
        If sr2 = 0 Then sr2 = Len(d) + 1
        ret = Mid(d, sr1 + 1, sr2 - sr1 - 1)

        Return ret
    End Function

    ''' <summary>
    ''' Returns the text between anfang and ende. For example, "&lt;b&gt;hi&lt;/b&gt;" with
    ''' "&lt;b&gt;" and "&lt;/b&gt;" gives sr1 = 1 and a search from 4 that finds "&lt;/b&gt;" at 6,
    ''' so Mid takes 6 - 1 - 3 = 2 characters, "hi". An empty anfang cuts from the start of st.
    ''' </summary>
    Function CutString(ByVal st As String, ByVal anfang As String, ByVal ende As String) As String
        '// anfang und ende ausschneiden
        Dim sr1 As Long
        Dim sr2 As Long
        Dim CutSTR As String = st

        If anfang <> "" Then
            sr1 = InStr(st, anfang)

        Else
            sr1 = 1
        End If

        ' The search for ende begins just after anfang, so the two markers cannot overlap.
        sr2 = InStr(CInt(sr1 + Len(anfang)), st, ende)
        CutSTR = Mid(st, sr1 + Len(anfang), sr2 - sr1 - Len(anfang))
        Return CutSTR
    End Function
    ''' <summary>
    ''' Returns a 1-based Collection of full paths for the files directly inside di, without
    ''' subfolders. A folder that does not exist gives an empty collection.
    ''' </summary>
    Function GetFiles(ByVal di As String) As Collection
        GetFiles = New Collection

        If System.IO.Directory.Exists(di) Then
            Dim lid As Integer
            Dim files As String() = System.IO.Directory.GetFiles(di)
            For lid = 0 To files.Length - 1
                GetFiles.Add(files(lid))
            Next
        End If
    End Function
    ''' <summary>
    ''' Runs synchronously and blocks the caller until the file is fully written to SAVEAS,
    ''' replacing any existing file there.
    ''' </summary>
    Sub DownloadFile(ByVal URL As String, ByVal SAVEAS As String)
        Dim Client As Net.WebClient = New Net.WebClient
        Client.DownloadFile(URL, SAVEAS)
        Client.Dispose()
    End Sub
    ''' <summary>
    ''' Formats a count of seconds as minutes and seconds. For example, 125 gives minutes Int(2.08)
    ''' = 2 and seconds 125 - 120 = 5, so "2:05" with the zero pad, and 45 gives "0:45". The return
    ''' type is undeclared, so it is Object.
    ''' </summary>
    Function ConvertTime(ByVal TheTime As Integer)
        On Error Resume Next
        Dim minutes As Single
        Dim seconds As Single
        Dim hours As Single
        Dim Zerro As String = ""
        ' Exactly 60 is handled here, because the two branches below cover only values above and
        ' below 60.
        If TheTime = 60 Then ConvertTime = "1:00" : Exit Function
        If TheTime > 60 Then
            seconds = TheTime
            minutes = seconds / 60
            minutes = Int(minutes)
            seconds = seconds - (minutes * 60)
            hours = minutes / 60
            hours = Int(hours)
            minutes = minutes - (hours * 60)
            If seconds < 10 Then Zerro = "0"
            ConvertTime = String.Format("{0}:{1}{2}", minutes, Zerro, seconds)
        End If
        If TheTime < 60 Then
            seconds = TheTime
            minutes = seconds / 60
            minutes = Int(minutes)
            seconds = seconds - (minutes * 60)
            hours = minutes / 60
            hours = Int(hours)
            minutes = minutes - (hours * 60)
            If seconds < 10 Then Zerro = "0"
            ConvertTime = String.Format("{0}:{1}{2}", minutes, Zerro, seconds)
        End If
    End Function
End Module
