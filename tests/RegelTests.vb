''' <summary>
''' The rules the calendar pages rest on: holidays per year and state, calendar weeks and names.
''' </summary>
<TestFixture>
Public Class RegelTests

    <SetUp>
    Public Sub Zuruecksetzen()
        ' Reset so Land and the holiday switches have their defaults in every test.
        Einstellung.Reload()
        ModuleInit.init()
    End Sub

    <Test>
    Public Sub Ostern_UndDieBeweglichenFeiertage()
        ' Easter fell on 31 March 2024 and falls on 20 April 2025.
        Assert.AreEqual(New Date(2024, 3, 31), kalender.GetEasterDate(2024))
        Assert.AreEqual(New Date(2025, 4, 20), kalender.GetEasterDate(2025))
        ' Filled for one year from Easter 2025 (20 April): −48 gives 3 March, −2 gives 18 April,
        ' +1 gives 21 April, +39 gives 29 May, +50 gives 9 June, +60 gives 19 June.
        kalender.SetFeiertage(2025)
        Assert.AreEqual("Rosenmontag", prg.Feiertag(3, 3))
        Assert.AreEqual("Karfreitag", prg.Feiertag(4, 18))
        Assert.AreEqual("Ostermontag", prg.Feiertag(4, 21))
        Assert.AreEqual("Chr. Himmelfahrt", prg.Feiertag(5, 29))
        Assert.AreEqual("Pfingstmontag", prg.Feiertag(6, 9))
        Assert.AreEqual("Fronleichnam", prg.Feiertag(6, 19))
        Assert.AreEqual("Muttertag", prg.Feiertag(5, 11))
        Assert.AreEqual("Buß- u.Bettag", prg.Feiertag(11, 19))
        Assert.AreEqual("1.Advent", prg.Feiertag(11, 30))
        ' Refilling for 2024 must drop the 2025 dates, so 21 April is empty again.
        kalender.SetFeiertage(2024)
        Assert.AreEqual("Ostermontag", prg.Feiertag(4, 1))
        Assert.AreEqual("", prg.Feiertag(4, 21), "2025er Tage bleiben nicht stehen")
        Assert.AreEqual("Buß- u.Bettag", prg.Feiertag(11, 20))
    End Sub

    <Test>
    Public Sub Weihnachten_HeisstInBayernAnders()
        ' The same days get different names depending on Land, and SetFeiertage has to run again
        ' after the change.
        Einstellung.Land = Bundesland.Bayern
        kalender.SetFeiertage(2026)
        Assert.AreEqual("Christtag", prg.Feiertag(12, 25))
        Assert.AreEqual("Stefanitag", prg.Feiertag(12, 26))
        Einstellung.Land = Bundesland.Berlin
        kalender.SetFeiertage(2026)
        Assert.AreEqual("1. Weihnachtsf.", prg.Feiertag(12, 25))
        Assert.AreEqual("2. Weihnachtsf.", prg.Feiertag(12, 26))
    End Sub

    <Test>
    Public Sub AusgeschalteteFeiertage_WerdenHalbeOderFehlen()
        kalender.SetFeiertage(2026)
        Assert.IsFalse(prg.Halbfeiertag(4, 3))
        Assert.IsTrue(prg.Halbfeiertag(2, 14), "Valentinstag ist immer ein halber Feiertag")
        Assert.AreEqual("Valentinstag", prg.Feiertag(2, 14))
        ' Switching a holiday off works in two ways here: Karfreitag keeps its name but becomes a
        ' half holiday, while Tag der Deutschen Einheit and Valentinstag lose their names.
        ' Valentinstag stays a half holiday either way.
        Einstellung.FeiertagKarfreitag = False
        Einstellung.FeiertagTagDerDeutschenEinheit = False
        Einstellung.FeiertagValentinstag = False
        kalender.SetFeiertage(2026)
        Assert.AreEqual("Karfreitag", prg.Feiertag(4, 3))
        Assert.IsTrue(prg.Halbfeiertag(4, 3))
        Assert.AreEqual("", prg.Feiertag(10, 3))
        Assert.AreEqual("", prg.Feiertag(2, 14))
        Assert.IsTrue(prg.Halbfeiertag(2, 14))
    End Sub

    <Test>
    Public Sub Kalenderwochen_AnDerJahresgrenze()
        ' ISO weeks: 1 January 2011 is a Saturday and belongs to week 52 of 2010. Monday 29
        ' December 2025 starts the week holding Thursday 1 January 2026, so it is week 1 of 2026.
        Dim kw As ClassKalender.CalendarWeek = kalender.GetCalendarWeek(New Date(2011, 1, 1))
        Assert.AreEqual("KW 52 2010", kw.ToString())
        kw = kalender.GetCalendarWeek(New Date(2025, 12, 29))
        Assert.AreEqual("KW 1 2026", kw.ToString())
        kw = kalender.GetCalendarWeek(New Date(2011, 1, 10))
        Assert.AreEqual("KW 2 2011", kw.ToString())
        ' 2015 began on a Thursday and so has 53 weeks. Week 1 of 2011 starts on Monday 3 January.
        Assert.AreEqual(52, ClassKalender.GetNumberOfCalenderWeeks(2010))
        Assert.AreEqual(53, ClassKalender.GetNumberOfCalenderWeeks(2015))
        Assert.AreEqual(New Date(2011, 1, 3), ClassKalender.GetStartOfCalendarWeek(2011, 1))
    End Sub

    <Test>
    Public Sub Wochentage_UndMonatsnamen()
        ' 25 December 2026 is a Friday, and month 13 has no name and gives an empty string.
        Assert.AreEqual("Fr", kalender.GetWochentag(2026, 12, 25))
        Assert.AreEqual("So", kalender.GetWochentag(2026, 12, 27))
        Assert.AreEqual("März", kalender.getMonat(3))
        Assert.AreEqual("", kalender.getMonat(13))
    End Sub
End Class
