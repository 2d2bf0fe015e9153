''' <summary>
''' One test per job of the main window, through ModuleInit, ClassPrg, ClassKalender, FormMain and
''' FormEinstellungen as the program joins them.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class JobTests

    ''' <summary>The default instance that the program's own code uses.</summary>
    Private ReadOnly Property FormMain As FormMain
        Get
            ' prg writes into this same instance, for example prg.Load fills its TextBoxTitel, so
            ' the tests check it rather than a new form.
            Return SF_FixFotokalender.My.MyProject.Forms.FormMain
        End Get
    End Property

    <OneTimeSetUp>
    Public Sub Starten()
        ' Showing the form once raises its Load handler, which runs init, fills the controls and
        ' sets geladen, so later text changes reach ClassKalender.
        FormMain.Show()
    End Sub

    <OneTimeTearDown>
    Public Sub Beenden()
        FormMain.Hide()
    End Sub

    <SetUp>
    Public Sub Zuruecksetzen()
        ' Reload drops settings changed by a previous test, and init resets kal and the calendar
        ' data, so every test starts from the same state.
        Einstellung.Reload()
        ModuleInit.init()
        Using g As Graphics = FormMain.CreateGraphics
            prg.mmX = g.DpiX / 25.4
        End Using
        ' Using the same factor for both axes keeps the drawn page independent of a differing
        ' vertical DPI.
        prg.mmY = prg.mmX
    End Sub

    ''' <summary>The month page as the preview's Paint handler draws it.</summary>
    Private Function Seite(ByVal monat As Integer) As Bitmap
        ' Same size as the preview. Color.Gray is 128 in each channel, above the Dunkel limit, so
        ' the background never counts as dark.
        Dim bmp As New Bitmap(FormMain.PictureBox1.Width, FormMain.PictureBox1.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Gray)
            prg.drucken = False
            prg.paint(g, monat)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Counts the pixels for which passt is True, visiting every pixel once.
    ''' </summary>
    Private Function Anzahl(ByVal bmp As Bitmap, ByVal passt As Func(Of Color, Boolean)) As Integer
        Dim n As Integer = 0
        For x As Integer = 0 To bmp.Width - 1
            For y As Integer = 0 To bmp.Height - 1
                If passt(bmp.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' Counts differing pixels over a's size, so b must be at least as large; both come from Seite
    ''' and match.
    ''' </summary>
    Private Function Unterschied(ByVal a As Bitmap, ByVal b As Bitmap) As Integer
        Dim n As Integer = 0
        For x As Integer = 0 To a.Width - 1
            For y As Integer = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then n += 1
            Next
        Next
        Return n
    End Function

    Private Function Dunkel(ByVal c As Color) As Boolean
        ' Dark means every channel below 100: black text counts, while white and the gray
        ' background do not.
        Return c.R < 100 And c.G < 100 And c.B < 100
    End Function

    <Test>
    Public Sub Start_ZeigtDasHauptfensterMitDenVorgaben()
        ' Checks the defaults from settings and init: 101 layouts, each with 12 pages, and no
        ' update button without a reachable server.
        Assert.GreaterOrEqual(Einstellung.Jahr, Today.Year)
        Assert.AreEqual(12, FormMain.ComboBoxMonat.Items.Count)
        Assert.GreaterOrEqual(FormMain.NumericUpDownJahr.Value, Today.Year)
        Assert.AreEqual(101, kal.Length)
        Assert.That(kal.All(Function(k) k IsNot Nothing AndAlso k.Seitenanzahl = 12))
        Assert.IsFalse(FormMain.ButtonUpdate.Visible, "ohne Update-Server bleibt der Knopf verborgen")
    End Sub

    <Test>
    Public Sub Vorschau_ZeichnetHochUndQuerformat()
        ' Layout 0 is portrait and layout 16 landscape. Both must draw over 500 dark pixels and
        ' differ in over 500.
        Einstellung.Index = 0
        Dim hoch As Bitmap = Seite(1)
        Einstellung.Index = 16
        Dim quer As Bitmap = Seite(1)
        Assert.Greater(Anzahl(hoch, AddressOf Dunkel), 500, "Hochformat leer")
        Assert.Greater(Anzahl(quer, AddressOf Dunkel), 500, "Querformat leer")
        Assert.Greater(Unterschied(hoch, quer), 500)
        Assert.IsTrue(kal(16).Querformat)

        ' Two columns hold days 1 to 16 in the first: day 16 stays inside the grid's rectangle.
        Einstellung.Index = 0
        ' The grid gets a 400-pixel-high rectangle inside a 500-pixel bitmap. The strip checked
        ' below covers rows 403 to 499, so nothing may be drawn more than 3 pixels below the
        ' rectangle.
        kal(0).Spalten = 2
        Using bmp As New Bitmap(200, 500), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            kal(0).paintKalender(g, 1, 2026, New RectangleF(0, 0, 200, 400))
            Assert.AreEqual(0, Anzahl(bmp.Clone(New Rectangle(0, 403, 200, 97), bmp.PixelFormat), AddressOf Dunkel))
        End Using
        ' The heading row of weekday names shows in its default colour.
        kal(0).Spalten = 7
        ' The top 8 pixel rows must hold dark pixels, which the weekday heading provides.
        kal(0).PaintWochentagOben = True
        Using bmp As New Bitmap(280, 300), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            kal(0).paintKalender(g, 1, 2026, New RectangleF(0, 0, 280, 280))
            Assert.Greater(Anzahl(bmp.Clone(New Rectangle(0, 0, 280, 8), bmp.PixelFormat), AddressOf Dunkel), 0)
        End Using

        ' Layout 22 with a set width: rows two and three start where row one does.
        Einstellung.Index = 21
        ' Opaque lime boxes make the box area countable by colour. With Breite set to the computed
        ' width, the green count must stay within 5 percent of the default.
        kal(21).Transparenz = 255
        kal(21).FarbeBox1 = Color.Lime
        kal(21).FarbeBox2 = Color.Lime
        Dim gruen As Func(Of Color, Boolean) = Function(c) c.G > 200 And c.R < 60 And c.B < 60
        Dim ganzeBreite As Integer = Anzahl(Seite(1), gruen)
        kal(21).Breite = 297 - Einstellung.SeiteRandLinks - Einstellung.SeiteRandRechts - 2 * kal(21).BildRand - 20
        Assert.That(Anzahl(Seite(1), gruen), [Is].EqualTo(ganzeBreite).Within(5).Percent)
    End Sub

    <Test>
    Public Sub TitelUndFusszeile_AusDemHauptfensterAendernDieSeite()
        Dim vorher As Bitmap = Seite(1)
        ' Setting Text fires the form's TextChanged handler, which stores the title because
        ' geladen is True since Show.
        FormMain.TextBoxTitel.Text = "Urlaubskalender"
        Assert.AreEqual("Urlaubskalender", ClassKalender.Titel)
        Dim mitTitel As Bitmap = Seite(1)
        Assert.Greater(Unterschied(vorher, mitTitel), 0, "Titel")
        FormMain.TextBoxFußzeile.Text = "Familie Muster"
        Assert.AreEqual("Familie Muster", ClassKalender.Fußzeile)
        Assert.Greater(Unterschied(mitTitel, Seite(1)), 0, "Fußzeile")
    End Sub

    <Test>
    Public Sub MonatsbildUndUnterschrift_ErscheinenAufDerSeite()
        ' A 40 × 30 pure red picture in the temp folder. The page starts with no red, and the
        ' picture must add more than 1000 red pixels.
        Dim datei As String = Path.Combine(Path.GetTempPath(), "sffix_rot.png")
        Using bild As New Bitmap(40, 30)
            Using g As Graphics = Graphics.FromImage(bild)
                g.Clear(Color.Red)
            End Using
            bild.Save(datei, Imaging.ImageFormat.Png)
        End Using
        Dim rot As Func(Of Color, Boolean) = Function(c) c.R > 200 And c.G < 60 And c.B < 60
        Assert.AreEqual(0, Anzahl(Seite(1), rot))
        ' Set directly, because ButtonBild would open a file dialog.
        ClassKalender.BildFile(1) = datei
        FormMain.TextBoxBildTitel.Text = "Am Meer"
        Assert.AreEqual("Am Meer", ClassKalender.BildTitel(1))
        Assert.Greater(Anzahl(Seite(1), rot), 1000)
    End Sub

    <Test>
    Public Sub Termin_ZeigtSeineFarbeNurWennTermineAngezeigtWerden()
        ' The day is set first so the appointment text is stored for day 15.
        FormMain.NumericUpDownTag.Value = 15
        FormMain.TextBoxTermin.Text = "Zahnarzt"
        Assert.AreEqual("Zahnarzt", ClassKalender.termin(1, 15))
        ClassKalender.terminFarbeHintergrund(1, 15) = Color.Yellow
        ' Opaque boxes let the yellow be seen pure. With TermineAnzeigen False no yellow may
        ' remain.
        kal(0).Transparenz = 255
        Dim gelb As Func(Of Color, Boolean) = Function(c) c.R > 200 And c.G > 200 And c.B < 60
        Assert.Greater(Anzahl(Seite(1), gelb), 20)
        Einstellung.TermineAnzeigen = False
        Assert.AreEqual(0, Anzahl(Seite(1), gelb))
    End Sub

    <Test>
    Public Sub SpeichernUndOeffnen_GebenDenKalenderZurueck()
        ' Changes settings, calendar data and layout 5's font, colour and height, saves them,
        ' resets everything, and expects a full Load to restore each value.
        Dim datei As String = Path.Combine(Path.GetTempPath(), "sffix_kalender.kal")
        ClassKalender.Titel = "Familienkalender"
        ClassKalender.Fußzeile = "Fam. Muster"
        Einstellung.Jahr = 2031
        Einstellung.Land = Bundesland.Bayern
        Einstellung.SeiteRandLinks = 12.5D
        Einstellung.FeiertagKarfreitag = False
        ClassKalender.BildFile(3) = "/tmp/fruehling.png"
        ClassKalender.BildTitel(3) = "Frühling"
        ClassKalender.termin(3, 14) = "Geburtstag"
        ClassKalender.terminFarbeHintergrund(3, 14) = Color.Orange
        kal(5).FontTitel = New Font(kal(5).FontTitel.FontFamily, 24, FontStyle.Bold Or FontStyle.Italic)
        kal(5).FarbeTitel = Color.Navy
        kal(5).Höhe = 150
        Dim schrift As String = kal(5).FontTitel.Name
        prg.Save(datei)

        Einstellung.Reload()
        ModuleInit.init()
        Assert.AreNotEqual("Familienkalender", ClassKalender.Titel)
        prg.Load(datei, False)

        Assert.AreEqual("Familienkalender", ClassKalender.Titel)
        Assert.AreEqual("Familienkalender", FormMain.TextBoxTitel.Text)
        Assert.AreEqual("Fam. Muster", ClassKalender.Fußzeile)
        Assert.AreEqual(2031, Einstellung.Jahr)
        Assert.AreEqual(CInt(Bundesland.Bayern), Einstellung.Land)
        Assert.AreEqual(12.5D, Einstellung.SeiteRandLinks)
        Assert.IsFalse(Einstellung.FeiertagKarfreitag)
        Assert.AreEqual("/tmp/fruehling.png", ClassKalender.BildFile(3))
        Assert.AreEqual("Frühling", ClassKalender.BildTitel(3))
        Assert.AreEqual("Geburtstag", ClassKalender.termin(3, 14))
        Assert.AreEqual(Color.Orange.ToArgb, ClassKalender.terminFarbeHintergrund(3, 14).ToArgb)
        ' A day whose colour was never set comes back with alpha 0.
        Assert.AreEqual(0, ClassKalender.terminFarbeHintergrund(3, 15).A)
        Assert.AreEqual(schrift, kal(5).FontTitel.Name)
        Assert.AreEqual(24, kal(5).FontTitel.Size)
        Assert.IsTrue(kal(5).FontTitel.Bold And kal(5).FontTitel.Italic)
        Assert.AreEqual(Color.Navy.ToArgb, kal(5).FarbeTitel.ToArgb)
        Assert.AreEqual(150, kal(5).Höhe)
        ' Layout 4 was not changed and keeps its own bold, non-italic title font, so fonts are
        ' restored per layout.
        Assert.IsTrue(kal(4).FontTitel.Bold And Not kal(4).FontTitel.Italic)

        ' Init reads only the layouts and skips the rest, appointment colours included.
        Einstellung.Reload()
        ModuleInit.init()
        ' True loads only the layouts: the title stays reset while layout 5's colour returns.
        prg.Load(datei, True)
        Assert.AreNotEqual("Familienkalender", ClassKalender.Titel)
        Assert.AreEqual(Color.Navy.ToArgb, kal(5).FarbeTitel.ToArgb)
    End Sub

    ''' <summary>
    ''' A file of version 1.x has no appointment colours; it is made here from a saved file by
    ''' leaving them out.
    ''' </summary>
    <Test>
    Public Sub Oeffnen_EinerAltenVersionOhneTerminfarben()
        ' The saved file is copied with the version string replaced by "1.5". The block after the
        ' version (five decimals, an Int32, a Boolean and two strings) is copied unchanged. Of the
        ' 12 × 31 = 372 appointment entries only the string is copied and its Int32 dropped.
        ' Everything after that is copied as is.
        Dim neu As String = Path.Combine(Path.GetTempPath(), "sffix_neu.kal")
        Dim alt As String = Path.Combine(Path.GetTempPath(), "sffix_alt.kal")
        ClassKalender.termin(12, 24) = "Bescherung"
        ClassKalender.terminFarbeHintergrund(12, 24) = Color.Red
        ClassKalender.Titel = "Alter Kalender"
        kal(0).FarbeTitel = Color.Green
        prg.Save(neu)
        Using br As New BinaryReader(File.OpenRead(neu)), bw As New BinaryWriter(File.Create(alt))
            br.ReadString()
            bw.Write("1.5")
            Dim anfang As Long = br.BaseStream.Position
            For i As Integer = 1 To 5 : br.ReadDecimal() : Next
            br.ReadInt32() : br.ReadBoolean() : br.ReadString() : br.ReadString()
            Dim ende As Long = br.BaseStream.Position
            br.BaseStream.Position = anfang
            bw.Write(br.ReadBytes(CInt(ende - anfang)))
            For i As Integer = 1 To 12 * 31
                bw.Write(br.ReadString())
                br.ReadInt32()
            Next
            bw.Write(br.ReadBytes(CInt(br.BaseStream.Length - br.BaseStream.Position)))
        End Using

        Einstellung.Reload()
        ModuleInit.init()
        prg.Load(alt, False)
        Assert.AreEqual("Alter Kalender", ClassKalender.Titel)
        Assert.AreEqual("Bescherung", ClassKalender.termin(12, 24))
        ' Without stored colours the appointment keeps Color.Transparent while its text loads.
        Assert.AreEqual(Color.Transparent, ClassKalender.terminFarbeHintergrund(12, 24))
        Assert.AreEqual(Color.Green.ToArgb, kal(0).FarbeTitel.ToArgb)
    End Sub

    ''' <summary>Hands every page the same Graphics, as Mono's printer controller does.</summary>
    Private Class EineGraphics
        Inherits Printing.PrintController
        ''' <summary>
        ''' One 100 × 100 bitmap Graphics serves every page, so a transform left by page 1 would
        ''' reach page 2.
        ''' </summary>
        Private ReadOnly g As Graphics = Graphics.FromImage(New Bitmap(100, 100))
        Public Overrides Function OnStartPage(ByVal document As Printing.PrintDocument, ByVal e As Printing.PrintPageEventArgs) As Graphics
            Return g
        End Function
    End Class

    <Test>
    Public Sub Drucken_ZaehltDieSeitenUndSetztDruckenZurueck()
        Dim gedruckt As Boolean = False
        Dim verschiebung As New Collections.Generic.List(Of Single)
        ' This handler is added after the form's own and so runs after it on each page, recording
        ' whether drucken was set and the page's horizontal offset.
        Dim beimDrucken As Printing.PrintPageEventHandler =
            Sub(s, e)
                gedruckt = gedruckt Or prg.drucken
                verschiebung.Add(e.Graphics.Transform.OffsetX)
            End Sub
        AddHandler FormMain.PrintDocument1.PrintPage, beimDrucken
        Try
            FormMain.PrintDocument1.PrintController = New EineGraphics
            FormMain.PrintDocument1.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
            FormMain.PrintDocument1.Print()
            ' All 12 months are printed, and EndPrint clears drucken afterwards.
            Assert.AreEqual(12, prg.DruckenSeiten)
            Assert.IsTrue(gedruckt)
            Assert.IsFalse(prg.drucken)
            Assert.AreEqual(verschiebung(0), verschiebung(1), "Seite 2 liegt nicht wie Seite 1")
        Finally
            RemoveHandler FormMain.PrintDocument1.PrintPage, beimDrucken
        End Try
    End Sub

    <Test>
    Public Sub Einstellungen_ErreichenKalenderUndMySettings()
        Using f As New FormEinstellungen
            f.Show()
            f.NumericUpDownKalenderHöhe.Value = 120
            ' Each tab is selected before its controls are changed, as a user would, and OK
            ' applies the values.
            f.TabControl1.SelectedTab = f.TabPage3
            f.NumericUpDownRandLinks.Value = 25
            f.TabControl1.SelectedTab = f.TabPage4
            f.CheckBox24.Checked = False
            f.OK_Button.PerformClick()
        End Using
        Assert.AreEqual(120, kal(Einstellung.Index).Höhe)
        Assert.AreEqual(25D, Einstellung.SeiteRandLinks)
        Assert.IsFalse(Einstellung.FeiertagWeihnachtsfeiertag2)
    End Sub

    <Test>
    Public Sub Update_LiestDenStandInServerUndScheitertOhneServer()
        Dim port As Integer
        ' Port 0 lets the system pick a free port. The listener is stopped again so the server can
        ' bind it.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start() : port = CType(l.LocalEndpoint, Net.IPEndPoint).Port : l.Stop()
        Dim ordner As String = Path.GetFullPath(Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../stubs/update"))
        Dim server As New Process()
        server.StartInfo = New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1") With {
            .WorkingDirectory = ordner, .UseShellExecute = False, .RedirectStandardError = True}
        server.Start()
        Try
            Assert.That(Einstellung.UpdateServer, Does.StartWith("https://"), "ausgeliefert über HTTPS")
            ' Overrides the shipped server for this run. The next SetUp's Reload restores it.
            Einstellung("UpdateServer") = "http://127.0.0.1:" & port & "/"
            Dim ok As Boolean = False
            ' Up to 50 tries 200 ms apart give the server about 10 seconds to start.
            For i As Integer = 1 To 50
                ok = prg.GetUpdate()
                If ok Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Assert.IsTrue(ok)
            Assert.AreEqual("3.0", Einstellung.UpdateVorhanden)
            Assert.AreEqual("http://127.0.0.1:8765/SFFixFotokalender3.0.zip", Einstellung.UpdatePfad)
            Assert.IsTrue(FormMain.ButtonUpdate.Visible)
        Finally
            server.Kill()
            server.WaitForExit()
        End Try
        ' Once the server is gone, GetUpdate must report failure.
        Assert.IsFalse(prg.GetUpdate())
    End Sub

    <Test>
    Public Sub Freischalten_LehntEinenErfundenenSchluesselAb()
        ' A made-up key and an empty pair are both refused. load then reruns the check on whatever
        ' is stored.
        Assert.IsFalse(prg.Lizenz("42", "0123ABCD", ClassSettings.Code))
        Assert.IsFalse(prg.Lizenz("", "", ClassSettings.Code))
        setting.load()
        Assert.IsFalse(prg.vollversion)
    End Sub
End Class
