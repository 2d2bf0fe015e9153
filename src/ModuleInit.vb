''' <summary>
''' Creates the shared program, settings and calendar objects and fills them with defaults before
''' anything else runs. Call init before any code reads prg, setting, kalender or kal, because they
''' stay Nothing until then. It loads the stored settings, moves a past stored year up to the
''' current year, clears the shared day entries and picture data, and gives all 101 calendar slots
''' the same colours, fonts, borders and layout. Any exception resets and saves the settings, then
''' ends the program.
''' </summary>
Module ModuleInit
    Public prg As ClassPrg
    Public setting As ClassSettings
    Public kalender As ClassKalender
    ''' <summary>
    ''' Declared with upper bound 100, so it holds 101 slots, indices 0 to 100, and the loop below
    ''' fills every one.
    ''' </summary>
    Public kal(100) As ClassKalender
    Public Sub init()
        Try

            setting = New ClassSettings
            prg = New ClassPrg
            kalender = New ClassKalender
            prg.recBildStandardgröße.Width = 400
            prg.recBildStandardgröße.Height = 300
            setting.load()

            ' A stored year earlier than today's year is raised to today's year; the same or a
            ' later year is kept as it is.
            If My.Settings.Jahr < Today.Year Then My.Settings.Jahr = Today.Year

            ' These members are reached through the class name, so every ClassKalender instance
            ' shares one title, footer, day grid and picture list.
            ClassKalender.Titel = "Mein Kalender Jahr?"
            ClassKalender.Fußzeile = ""
            Dim i1 As Integer, i2 As Integer
            ' Indices start at 1, for months 1 to 12 and days 1 to 31. Index 0 is never set here,
            ' and day 31 is cleared even for shorter months.
            For i1 = 1 To 12
                For i2 = 1 To 31
                    ClassKalender.Termin(i1, i2) = ""
                    ClassKalender.TerminFarbeHintergrund(i1, i2) = Color.Transparent
                Next i2
            Next i1
            Dim i3 As Short
            For i3 = 1 To 12
                ClassKalender.BildFile(i3) = ""
            Next i3
            Dim i4 As Short
            For i4 = 1 To 12
                ClassKalender.BildTitel(i4) = ""
            Next i4
            ' Only the January file is checked. When it exists, all twelve slots get month-named
            ' paths in the startup folder; otherwise they keep the empty strings set above.
            If System.IO.File.Exists(Application.StartupPath & "/Januar.jpg") Then
                ClassKalender.BildFile(1) = Application.StartupPath & "/Januar.jpg"
                ClassKalender.BildFile(2) = Application.StartupPath & "/februar.jpg"
                ClassKalender.BildFile(3) = Application.StartupPath & "/maerz.jpg"
                ClassKalender.BildFile(4) = Application.StartupPath & "/april.jpg"
                ClassKalender.BildFile(5) = Application.StartupPath & "/mai.jpg"
                ClassKalender.BildFile(6) = Application.StartupPath & "/juni.jpg"
                ClassKalender.BildFile(7) = Application.StartupPath & "/juli.jpg"
                ClassKalender.BildFile(8) = Application.StartupPath & "/august.jpg"
                ClassKalender.BildFile(9) = Application.StartupPath & "/september.jpg"
                ClassKalender.BildFile(10) = Application.StartupPath & "/oktober.jpg"
                ClassKalender.BildFile(11) = Application.StartupPath & "/november.jpg"
                ClassKalender.BildFile(12) = Application.StartupPath & "/dezember.jpg"
            End If


            Dim i6 As Integer
            For i6 = 0 To 100
                ' Each slot gets a fresh instance with the same defaults: seven columns, twelve
                ' pages, height 180, width 0, no transparency, and red for Sundays and holidays.
                kal(i6) = New ClassKalender
                kal(i6).BildRand = 10
                kal(i6).FarbeBildUnterschrift = Color.Black
                kal(i6).FarbeDatum = Color.Black
                kal(i6).FarbeFeiertag = Color.Red
                kal(i6).FarbeFußzeile = Color.Black
                kal(i6).FarbeMonat = Color.Black
                kal(i6).FarbeTermin = Color.Black
                kal(i6).FarbeDatumSo = Color.Red
                kal(i6).FarbeTitel = Color.Black
                kal(i6).FarbeWochennummer = Color.LightGray
                kal(i6).FarbeWochentag = Color.Black
                kal(i6).FontBildUnterschrift = New Font("Times New Roman", 8)
                kal(i6).FontDatumWochentag = New Font("Times New Roman", 8)
                kal(i6).FontDatumZahl = New Font("Times New Roman", 12)
                kal(i6).FontFeiertag = New Font("Times New Roman", 8)
                kal(i6).FontFußzeile = New Font("Times New Roman", 8)
                kal(i6).FontMonat = New Font("Times New Roman", 14, FontStyle.Bold)
                kal(i6).FontTermin = New Font("Times New Roman", 8)
                kal(i6).FontTitel = New Font("Times New Roman", 20, FontStyle.Bold)
                kal(i6).FontWochennummer = New Font("Times New Roman", 8)
                kal(i6).RahmenStärke = 1.0
                kal(i6).SchattenStärke = 1.5
                kal(i6).Spalten = 7
                kal(i6).Transparenz = 0.0
                kal(i6).BildRahmenStärke = 1.0
                kal(i6).BildSchattenStärke = 1.5
                kal(i6).BildFarbeRahmen = Color.Black
                kal(i6).BildFarbeSchatten = Color.Silver
                kal(i6).FarbeSchatten = Color.Silver
                kal(i6).FarbeRahmen = Color.Black
                kal(i6).Höhe = 180
                kal(i6).Breite = 0
                kal(i6).Seitenanzahl = 12
            Next i6
            prg.Zoom = 1
        Catch ex As Exception
            ' Any failure in the steps above restores the default user settings and saves them,
            ' then End stops the application, so the next start begins from defaults.
            My.Settings.Reset()
            My.Settings.Save()
            End

        End Try
    End Sub

End Module
