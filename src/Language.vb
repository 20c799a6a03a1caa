''' <summary>
''' Chooses the interface language and fills the public lng_ strings that the forms display.
''' GetSprache has to run before those strings are read. It derives a language code from the
''' operating system culture and falls back to English when that code is not in Sprachen. A stored
''' "language" setting then overrides it, and GetSprache calls the matching SPRACHE_ routine. Those
''' routines each assign the same set of strings, so another call switches the language at runtime.
''' </summary>
Module Language
    ''' <summary>
    ''' The $ suffix makes this a String. It holds the active language code, English until
    ''' GetSprache runs.
    ''' </summary>
    Public SPRACHE$ = "en"
    ''' <summary>
    ''' Array.BinarySearch in GetSprache needs this array sorted. A new code must be inserted in
    ''' alphabetical order, or a lookup can miss a language that is listed.
    ''' </summary>
    Public Sprachen$() = {"de", "en", "pl"}

    Public Sub GetSprache()
        Dim Index%, Tmp$(), lCode$
        ' ermittle Standart-Sprache durch Betriebssystem
        lCode = LCase(System.Globalization.CultureInfo.CurrentCulture.Name)
        ' InStr returns the position of the dash or 0, and any nonzero position counts as True
        ' here.
        If InStr(lCode, "-") Then
            Tmp = Split(lCode, "-")
            ' Only the part before the first dash is kept, so "pl-pl" becomes "pl".
            SPRACHE = Tmp(0)
        Else
            SPRACHE = lCode
        End If
        ' Ist Sprache vorhanden ?
        Index = Array.BinarySearch(Of String)(Sprachen, SPRACHE)
        If Index < 0 Then
            SPRACHE = "en"
        End If
        ' A stored setting wins over the detected language, and the detected one is only the
        ' default. The stored text must be exactly "de", "en" or "pl"; any other value matches
        ' none of the calls below, and the lng_ strings keep their earlier values, or Nothing on
        ' the first run.
        SPRACHE = LoadSettings("language", SPRACHE)
        If SPRACHE = "en" Then SPRACHE_EN()
        If SPRACHE = "de" Then SPRACHE_DE()
        If SPRACHE = "pl" Then SPRACHE_PL()
    End Sub
    Public lng_btn_next As String
    Public lng_btn_menu As String
    Public lng_next_station As String
    Public lng_previous_station As String
    Public lng_stop As String
    Public lng_settings As String
    Public lng_info As String
    Public lng_support As String
    Public lng_exit As String
    Public lng_quality_all As String
    Public lng_quality_low As String
    Public lng_quality_high As String
    Public lng_stream_quality As String
    Public lng_close As String
    Public lng_opening_station As String
    Public lng_opening As String
    Public lng_searching As String
    Public lng_autostart As String
    Public lng_update As String
    Public lng_new_update As String
    Public lng_cancel As String
    Public lng_start_update As String
    Public lng_welcome As String
    Public lng_welcome_text As String
    Public lng_toopen As String
    Public lng_toopen_howto As String
    Public lng_tovolume As String
    Public lng_tovolume_howto As String
    Public lng_tohide As String
    Public lng_tohide_howto As String
    Public lng_only1 As String
    Public lng_whatlike As String
    Public lng_transparency As String
    Public lng_background_color As String
    Public lng_system As String
    Public lng_appearance As String
    Public lng_remove_bookmark As String
    Public lng_add_bookmark As String
    Public lng_my_bookmarks As String
    Public lng_presets As String
    Public lng_edit As String
    Public lng_fullscreen As String
    ''' <summary>
    ''' Assigns the English text to the same strings the other two routines set. A new lng_ field
    ''' needs a line in all three, or it keeps the text of whichever language was loaded before.
    ''' </summary>
    Sub SPRACHE_EN()
        lng_next_station = "Next Station >"
        lng_previous_station = "Previous Station <"
        lng_stop = "Stop"
        lng_settings = "Settings"
        lng_info = "About"
        lng_support = "Support"
        lng_exit = "Exit"
        lng_quality_all = "All"
        lng_quality_low = "Low"
        lng_quality_high = "High"
        lng_stream_quality = "Stream Quality"
        ' The ampersand marks the following letter as the keyboard access key when the text is
        ' used on a Windows Forms button or menu item; it is not shown.
        lng_close = "&Close"
        lng_opening_station = "Opening station..."
        ' Ends with a space, so anything concatenated after it reads as a separate word.
        lng_opening = "Opening "
        lng_searching = "Searching..."
        lng_autostart = "Start with Windows"
        lng_update = "Update"
        lng_new_update = "A new Update is ready for download. Click on 'Update' to download and automatically update this software!"
        lng_cancel = "&Cancel"
        lng_start_update = "&Update"
        lng_welcome = "Welcome"
        lng_welcome_text = "Welcome to ExploRadio - good, fresh music for your ears! Let me show you how to use this software:"
        lng_toopen = "To open the application..."
        ' The three how-to texts pair with lng_toopen, lng_tovolume and lng_tohide, and each
        ' caption reads as the start of a sentence that its how-to completes.
        lng_toopen_howto = "Move your mouse to the upper left corner on your screen. Wait 1 second."
        lng_tovolume = "To set the Volume..."
        lng_tovolume_howto = "Move your mouse to the upper left and rotate your mouse wheel."
        lng_tohide = "To hide the radio..."
        lng_tohide_howto = "Move your mouse away, it closes automatically."
        lng_only1 = "This message is only shown once"
        lng_whatlike = "What do you like?"
        lng_transparency = "Transparency"
        lng_background_color = "Backgound Color"
        lng_system = "System"
        lng_appearance = "Appearance"
        lng_remove_bookmark = "Remove Bookmark"
        lng_add_bookmark = "Add to Bookmarks"
        lng_my_bookmarks = "My Bookmarks"
        lng_presets = "Channel"
        lng_edit = "Edit"
        lng_fullscreen = "Fullscreen"
    End Sub
    ''' <summary>
    ''' German texts for the same fields as SPRACHE_EN. The order of assignments differs, which has
    ''' no effect because each line sets its field independently.
    ''' </summary>
    Sub SPRACHE_DE()
        lng_next_station = "Nächste Station >"
        lng_previous_station = "Vorherige Station <"
        lng_stop = "Stoppen"
        lng_settings = "Einstellungen"
        lng_info = "Über"
        lng_support = "Support"
        lng_exit = "Beenden"
        lng_autostart = "Zusammen mit Windows ausführen"
        lng_quality_all = "Alle"
        lng_quality_low = "Niedrig"
        lng_quality_high = "Hoch"
        lng_stream_quality = "Audioqualität"
        ' The ampersand again marks the access-key letter, here S; the cancel and update texts
        ' below mark b and A.
        lng_close = "&Schließen"
        lng_opening_station = "Öffne Station..."
        ' Keeps the trailing space of the English version so appended text stays separated.
        lng_opening = "Öffne "
        lng_searching = "Suche..."
        lng_update = "Update"
        lng_new_update = "Es steht ein neues Update zum Download bereit. Klicken Sie auf 'Aktualisieren' Um das Update automatisch herunterzuladen und zu installieren."
        lng_cancel = "A&bbrechen"
        lng_start_update = "&Aktualisieren"
        lng_welcome = "Willkommen"
        lng_welcome_text = "Willkommen beim ExploRadio - beste, frische Musik für deine Ohren! Hier eine kleine Anleitung wie die Software funktioniert:"
        lng_toopen = "Um das Programm zu öffnen..."
        lng_toopen_howto = "bewege deine Maus in die obere linke Ecke. Warte 1 Sekunde."
        lng_tovolume = "Um die Lautstärke einzustellen..."
        lng_tovolume_howto = "bewege deine Maus in die obere linke Ecke und drehe dein Mausrad."
        lng_tohide = "Um das Radio zu verstecken..."
        lng_tohide_howto = "Bewege deine Maus weg von dem Programm."
        lng_only1 = "Dieses Fenster hier wird nur einmalig angezeigt."
        lng_whatlike = "Was hörst du gerne?"
        lng_transparency = "Transparenz"
        lng_background_color = "Hintergrundfarbe"
        lng_system = "System"
        lng_appearance = "Aussehen"
        lng_remove_bookmark = "Bookmark entfernen"

        lng_add_bookmark = "Zu den Bookmarks hinzufügen"
        lng_my_bookmarks = "Meine Bookmarks"

        lng_presets = "Kanal"
        lng_edit = "Bearbeiten"
        lng_fullscreen = "Vollbild"
    End Sub
    ''' <summary>
    ''' Polish texts for the same fields as the other two routines. Most strings are written without
    ''' Polish diacritics, while the transparency, background colour and preset texts use them.
    ''' </summary>
    Sub SPRACHE_PL()
        lng_next_station = "Nastepna stacja"
        lng_previous_station = "Poprzednia stacja"
        lng_stop = "Zatzym"
        lng_settings = "Ustawienia"
        lng_info = "O programie"
        lng_support = "Support"
        lng_exit = "Koniec"
        lng_autostart = "uruchom razem z windowsem"
        lng_quality_all = "Wszystko"
        lng_quality_low = "Niska"
        lng_quality_high = "Wysoka"
        lng_stream_quality = "Jakosc Sygnalu"



        ' Access keys here are Z for close, n for cancel and A for update, because the ampersand
        ' sits before those letters.
        lng_close = "&Zamknij"
        lng_opening_station = "Otwieram stacje..."
        ' Keeps the trailing space so text appended after it stays separate.
        lng_opening = "Otwieram "
        lng_searching = "Szukam..."
        lng_update = "Aktualizacja"
        lng_new_update = "Nowa wersja programu wyszla! Nacisnij 'Aktualizacja' aby program automatycznie zaktualizowac."
        lng_cancel = "A&nuluj"
        lng_start_update = "&Aktualizacja"
        lng_welcome = "Witamy"
        lng_welcome_text = "Serdecznie witamy w programie ExploRadio - najlepsza i najswiezsza muzyka dla ciebie! Tutaj mala instrukcja programu:"
        lng_toopen = "Aby program otwozyc..."
        lng_toopen_howto = "ruszaj mysz w lewy górny próg i czekaj sekunde lub pokrec lekko kulko na myszy."
        lng_tovolume = "Aby nastawic glosnosc..."
        lng_tovolume_howto = "ruszaj mysz w lewy górny próg i krec kulkiem na myszy."
        lng_tohide = "Aby program schowac..."
        lng_tohide_howto = "Poruszaj mysz dalej od programu."
        lng_only1 = "Te okno sie tylko raz pokaze."

        lng_whatlike = "Co lubisz?"
        lng_transparency = "Przezroczystość"
        lng_background_color = "Kolor tła"
        lng_system = "System"
        lng_appearance = "Wyglad"
        lng_remove_bookmark = "Skausuj z ulubionych stacji"

        lng_add_bookmark = "Dodaj to ulubionych stacji"
        lng_my_bookmarks = "Moje ulubione stacje"

        ' The same field that reads "Channel" in English and "Kanal" in German, so it labels the
        ' preset menu built from tPRESETS.
        lng_presets = "Kanały"
        lng_edit = "Edytuj"
        lng_fullscreen = "Caly ekran"

    End Sub

End Module
