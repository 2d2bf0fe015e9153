' Draws a calendar page onto a Graphics in millimetres, either scaled and centred in
' FormMain.PictureBox1 or unscaled for printing, and picks a portrait or landscape layout from
' My.Settings.Index and the style record kal(Index). paint places the title, month name and
' footer, lays out one or more month grids through paintKalender, and hands the remaining area to
' paintBild, which fits the month's picture and caption into it. Load and Save move page settings,
' appointments, picture paths, holiday switches and 101 style records through one binary stream in
' a fixed field order, so the two must be changed together. Lizenz checks an activation key
' against a TripleDES MAC, and GetUpdate reads version and invoice data from XML files under
' My.Settings.UpdateServer.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Public Class ClassPrg

    Public BmpText As Bitmap
    Public BmpBack As Bitmap
    Public MusterKlein As Bitmap 'kleine Version für schnellere Canvas-Verarbeitung, s. geht in die Ecken von Muster[]
    Public Muster() As Bitmap 'Eckmuster skaliert
    Public Schnitt() As Bitmap 'Schnittmuster skaliert
    ''' <summary>
    ''' Starts as a one-slot array whose index 0 holds Nothing; addPath appends after it, so the
    ''' first stored path lands at index 1.
    ''' </summary>
    Public pfade(0) As Drawing2D.GraphicsPath
    Public TextLabelTitel As String
    Public TextLabelBeschreibung As String
    ''' <summary>
    ''' VB bounds are upper bounds, so this holds 25 rows (0 to 24) of 4 columns (0 to 3).
    ''' </summary>
    Public TextRegister(24, 3) As String 'Buttonnamen,Gruppe, Titel,Beschreibung nur Vorraussichtlich
    Public Zoom As Single 'Aktueller Zoomfaktor wird von paint berechnet
    ''' <summary>
    ''' Both arrays run 0 to 12 by 0 to 31 and are indexed month first, then day.
    ''' </summary>
    Public Feiertag(12, 31) As String, Halbfeiertag(12, 31) As Boolean
    Public DruckenSeiten As Integer
    Public Texteingabesteuerung As Integer
    Private _mmX, _mmY As Single
    Private _drucken, _vorschau As Boolean
    Private bool3 As Boolean
    ''' <summary>
    ''' Indexed with the day-sized bound first (0 to 31, then 0 to 12), which is the reverse of the
    ''' Feiertag arrays.
    ''' </summary>
    Public rec(31, 12) As RectangleF

    Public recBildStandardgröße As RectangleF
    Public VersionAktuell As String
    Public VersionAktuellLink As String
    Public VersionNews As String
    Public VersionUpgrade As String
    Public VersionUpgradeLink As String
    Public VersionUpgradePreis As String
    Public VersionUpgradeNews As String


    ''' <summary>
    ''' paint divides PictureBox pixel sizes by 210 * mmX and 297 * mmY, so mmX and mmY act as
    ''' device pixels per millimetre horizontally and vertically.
    ''' </summary>
    Public Property mmX() As Single
        Get
            Return _mmX
        End Get
        Set(ByVal value As Single)
            _mmX = value
        End Set
    End Property

    Public Property mmY() As Single
        Get
            Return _mmY
        End Get
        Set(ByVal value As Single)
            _mmY = value
        End Set
    End Property

    ''' <summary>
    ''' When True, paint skips the screen zoom, centring and white sheet and draws straight in
    ''' millimetres, as a print page needs.
    ''' </summary>
    Public Property drucken() As Boolean
        Get
            Return _drucken
        End Get
        Set(ByVal value As Boolean)
            _drucken = value
        End Set
    End Property

    Public Property vorschau() As Boolean
        Get
            Return _vorschau
        End Get
        Set(ByVal value As Boolean)
            _vorschau = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in bool3; GetUpdate uses it to choose between the full-version and upgrade entries
    ''' and to decide whether the invoice list is checked.
    ''' </summary>
    Public Property vollversion() As Boolean
        Get
            Return bool3
        End Get
        Set(ByVal value As Boolean)
            bool3 = value
        End Set
    End Property


    ''' <summary>
    ''' Lays out one page for Monat in millimetre units: first the title, month name and footer are
    ''' cut from the printable rectangle rec1, then the calendar block is placed at the bottom of
    ''' what is left, and finally the picture fills the rest. Landscape layouts reverse the order
    ''' and draw the picture first, with text and calendars placed on top of it.
    ''' </summary>
    Sub paint(ByVal gr As Graphics, ByVal Monat As Integer) 'Zeichnen
        Dim rec1, rec2 As New RectangleF
        Dim sf As New StringFormat
        Dim y As Single

        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        gr.PageUnit = GraphicsUnit.Millimeter

        If prg.drucken = False Then 'Zeichenfläche einrichten, Rahmen, weiß
            ' Fits an A4 sheet (210 by 297 mm) into the PictureBox with 10 pixels of slack. For
            ' example, with a 1000 by 1200 pixel box and mmX = mmY = 4: min(1190 / 1188, 990 /
            ' 840) gives a Zoom of about 1.0017, so the height decides.
            prg.Zoom = Math.Min((FormMain.PictureBox1.Height - 10) / (297 * prg.mmY), (FormMain.PictureBox1.Width - 10) / (210 * prg.mmX))
            gr.ScaleTransform(prg.Zoom, prg.Zoom)
            ' The PictureBox width converted to zoomed millimetres, halved, minus half the sheet
            ' width (105 mm) centres the sheet horizontally; in the example above the offset is
            ' 1000 / 4 / 1.0017 / 2 - 105, about 19.8 mm.
            gr.TranslateTransform(FormMain.PictureBox1.Width / prg.mmX / prg.Zoom / 2 - 105, 0)
            gr.FillRectangle(Brushes.White, 0, 0, 210, 297)
            gr.DrawRectangle(Pens.GreenYellow, 0, 0, 210, 297)
        End If

        ' Indices 0 to 14 are portrait layouts and 15 to 30 are landscape; any other index draws
        ' nothing beyond the blank sheet.
        Select Case My.Settings.Index
            Case 0 To 14
                ' Shifting the origin by the left and top margins keeps rec1 at X = 0, Y = 0, so
                ' the later centring code can start from rec2.X = 0.
                gr.TranslateTransform(My.Settings.SeiteRandLinks, My.Settings.SeiteRandOben)
                rec1.Width = 210 - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts
                rec1.Height = 297 - My.Settings.SeiteRandOben - My.Settings.SeiteRandUnten

                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Near
                gr.DrawString(ClassKalender.Titel, kal(My.Settings.Index).FontTitel, New SolidBrush(kal(My.Settings.Index).FarbeTitel), rec1, sf)
                y = gr.MeasureString(ClassKalender.Titel, kal(My.Settings.Index).FontTitel, rec1.Size, sf).Height
                ' Adds 30 % of the measured title height as spacing before the area below is
                ' shrunk by the same amount.
                y = y + (y * 0.3)
                rec1.Y = rec1.Y + y
                rec1.Height = rec1.Height - y
                ' The month name is drawn as a heading only when PaintMonat is False, and its
                ' height, plus 30 %, is then taken off the top of rec1.
                If kal(My.Settings.Index).PaintMonat = False Then
                    gr.DrawString(kalender.getMonat(Monat), kal(My.Settings.Index).FontMonat, New SolidBrush(kal(My.Settings.Index).FarbeMonat), rec1, sf)
                    y = gr.MeasureString(kalender.getMonat(Monat), kal(My.Settings.Index).FontMonat, rec1.Size, sf).Height
                    y = y + (y * 0.3)
                    rec1.Y = rec1.Y + y
                    rec1.Height = rec1.Height - y
                End If
                ' The footer sits at the bottom right of rec1, and 1.5 times its measured height
                ' is taken off the bottom, so the calendar is placed above it.
                If ClassKalender.Fußzeile <> "" Then
                    sf.LineAlignment = StringAlignment.Far
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(ClassKalender.Fußzeile, kal(My.Settings.Index).FontFußzeile, New SolidBrush(kal(My.Settings.Index).FarbeFußzeile), rec1, sf)
                    y = gr.MeasureString(ClassKalender.Fußzeile, kal(My.Settings.Index).FontFußzeile, rec1.Size, sf).Height
                    rec1.Height = rec1.Height - (y + y * 0.5)
                End If
                Select Case My.Settings.Index
                    Case 0 To 11 '12 Seiten mit Kalender unten
                        ' A Breite of 0 means full printable width; otherwise the block gets that
                        ' width and is centred, because rec2.X starts at 0, which equals rec1.X
                        ' here.
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                            rec2.Width = rec1.Width
                        Else
                            rec2.Width = kal(My.Settings.Index).Breite
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If
                        rec2.Height = kal(My.Settings.Index).Höhe
                        ' Aligns the calendar block to the bottom of the remaining area; the
                        ' block's height comes only from the style value Höhe.
                        rec2.Y = rec1.Y + rec1.Height - rec2.Height
                        kal(My.Settings.Index).paintKalender(gr, Monat, My.Settings.Jahr, rec2)
                        ' Reserves the calendar height plus a 10 mm gap, so paintBild receives
                        ' only the space above the calendar.
                        rec1.Height = rec1.Height - (rec2.Height + 10)
                    Case 12 '13 Seiten Jahreskalender
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                            rec2.Width = rec1.Width
                        Else
                            rec2.Width = kal(My.Settings.Index).Breite
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If

                        rec2.Height = kal(My.Settings.Index).Höhe
                        rec2.Y = rec1.Y + rec1.Height - rec2.Height
                        ' Three month grids share the width with two 5 mm gaps: at 180 mm each
                        ' grid is 56.67 mm wide, starting at X offsets 0, 61.67 and 123.33.
                        rec2.Width = rec2.Width - 10 'Breite der 3 Monatskalender mit 5 mm Abstand
                        rec2.Width = rec2.Width / 3

                        ' The left grid shows the previous month and wraps January back to
                        ' December of the previous year; the right grid wraps December forward to
                        ' January of the next year.
                        If Monat > 1 Then
                            kal(My.Settings.Index).paintKalender(gr, Monat - 1, My.Settings.Jahr, rec2)
                        Else
                            kal(My.Settings.Index).paintKalender(gr, 12, My.Settings.Jahr - 1, rec2)
                        End If
                        rec2.X = rec2.X + rec2.Width + 5

                        kal(My.Settings.Index).paintKalender(gr, Monat, My.Settings.Jahr, rec2)
                        rec2.X = rec2.X + rec2.Width + 5

                        If Monat < 12 Then
                            kal(My.Settings.Index).paintKalender(gr, Monat + 1, My.Settings.Jahr, rec2)
                        Else
                            kal(My.Settings.Index).paintKalender(gr, 1, My.Settings.Jahr + 1, rec2)
                        End If
                        ' Reserves the full style height, not the per-grid width, because the
                        ' three grids sit side by side within that one height.
                        rec1.Height = rec1.Height - (kal(My.Settings.Index).Höhe + 10)
                    Case 13, 14 '3 Seiten Monats-Kalender unter Bild
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                            rec2.Width = rec1.Width
                        Else
                            rec2.Width = kal(My.Settings.Index).Breite
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If

                        rec2.Height = kal(My.Settings.Index).Höhe
                        rec2.Y = rec1.Y + rec1.Height - rec2.Height
                        ' Here the three grids are stacked vertically, so the height rather than
                        ' the width is split into thirds with two 5 mm gaps.
                        rec2.Height = rec2.Height - 10 'Höhe der 3 Monatskalender mit 5 mm Abstand
                        rec2.Height = rec2.Height / 3

                        If Monat > 1 Then
                            kal(My.Settings.Index).paintKalender(gr, Monat - 1, My.Settings.Jahr, rec2)
                        Else
                            kal(My.Settings.Index).paintKalender(gr, 12, My.Settings.Jahr - 1, rec2)
                        End If
                        rec2.Y = rec2.Y + rec2.Height + 5

                        kal(My.Settings.Index).paintKalender(gr, Monat, My.Settings.Jahr, rec2)
                        rec2.Y = rec2.Y + rec2.Height + 5

                        If Monat < 12 Then
                            kal(My.Settings.Index).paintKalender(gr, Monat + 1, My.Settings.Jahr, rec2)
                        Else
                            kal(My.Settings.Index).paintKalender(gr, 1, My.Settings.Jahr + 1, rec2)
                        End If
                        rec1.Height = rec1.Height - (kal(My.Settings.Index).Höhe + 10)
                End Select

                'Bilder Zeichnen
                paintBild(gr, rec1, Monat)
            ' Setting Querformat on every paint marks the style record as landscape, whatever Load
            ' stored in it.
            Case 15 To 30
                kal(My.Settings.Index).Querformat = True
                ' Moving the origin to the right edge and rotating by 90 degrees turns the
                ' portrait sheet so that the new X axis runs down the paper, which gives a 297 by
                ' 210 mm landscape coordinate space.
                gr.TranslateTransform(210, 0)
                gr.RotateTransform(90)
                gr.TranslateTransform(My.Settings.SeiteRandLinks, My.Settings.SeiteRandOben)
                rec1.Width = 297 - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts
                rec1.Height = 210 - My.Settings.SeiteRandOben - My.Settings.SeiteRandUnten
                ' In landscape the picture is drawn first, and rec1 becomes the rectangle
                ' paintBild returns, so the text and calendars are laid out over the picture's
                ' area.
                rec1 = paintBild(gr, rec1, Monat) 'Bild vorher
                ' A zero height from paintBild falls back to the full printable landscape area, so
                ' the text and calendar still have room.
                If rec1.Height = 0 Then 'Ohne Bild
                    rec1.Width = 297 - My.Settings.SeiteRandLinks - My.Settings.SeiteRandRechts
                    rec1.Height = 210 - My.Settings.SeiteRandOben - My.Settings.SeiteRandUnten
                End If
                ' Insets the overlay area by 10 mm left and right and 8 mm top and bottom inside
                ' the picture.
                rec1.X = rec1.X + 10
                rec1.Y = rec1.Y + 8
                rec1.Width = rec1.Width - 20
                rec1.Height = rec1.Height - 16

                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Near
                gr.DrawString(ClassKalender.Titel, kal(My.Settings.Index).FontTitel, New SolidBrush(kal(My.Settings.Index).FarbeTitel), rec1, sf)
                y = gr.MeasureString(ClassKalender.Titel, kal(My.Settings.Index).FontTitel, rec1.Size, sf).Height
                y = y + (y * 0.3)
                rec1.Y = rec1.Y + y
                rec1.Height = rec1.Height - y
                If kal(My.Settings.Index).PaintMonat = False Then
                    gr.DrawString(kalender.getMonat(Monat), kal(My.Settings.Index).FontMonat, New SolidBrush(kal(My.Settings.Index).FarbeMonat), rec1, sf)
                    y = gr.MeasureString(kalender.getMonat(Monat), kal(My.Settings.Index).FontMonat, rec1.Size, sf).Height
                    y = y + (y * 0.3)
                    rec1.Y = rec1.Y + y
                    rec1.Height = rec1.Height - y
                End If
                If ClassKalender.Fußzeile <> "" Then
                    sf.LineAlignment = StringAlignment.Far
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(ClassKalender.Fußzeile, kal(My.Settings.Index).FontFußzeile, New SolidBrush(kal(My.Settings.Index).FarbeFußzeile), rec1, sf)
                    y = gr.MeasureString(ClassKalender.Fußzeile, kal(My.Settings.Index).FontFußzeile, rec1.Size, sf).Height
                    rec1.Height = rec1.Height - (y + y * 0.5)
                End If
                Select Case My.Settings.Index
                    Case 15 To 20 'Eine Seite mit Bild und Monatskalender
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                            rec2.Width = rec1.Width
                        Else
                            rec2.X = rec1.X
                            rec2.Width = kal(My.Settings.Index).Breite
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If
                        rec2.Height = kal(My.Settings.Index).Höhe
                        rec2.Y = rec1.Y + rec1.Height - rec2.Height
                        kal(My.Settings.Index).paintKalender(gr, Monat, My.Settings.Jahr, rec2)
                        rec1.Height = rec1.Height - (rec2.Height + 10)
                    Case 21 To 23 'vier Monats-kalendar je Reihe unter Bild
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                            rec2.Width = rec1.Width
                        Else
                            rec2.Width = kal(My.Settings.Index).Breite
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If
                        rec2.Height = kal(My.Settings.Index).Höhe
                        ' The extra 10 mm lifts the calendar block above the bottom edge of the
                        ' picture area.
                        rec2.Y = rec1.Y + rec1.Height - rec2.Height - 10
                        ' Four columns with three 5 mm gaps take 15 mm, and three rows with two 5
                        ' mm gaps take 10 mm of the style height.
                        rec2.Width = rec2.Width - 15 'Breite der 4 Monatskalender mit 5 mm Abstand
                        rec2.Width = rec2.Width / 4
                        rec2.Height = rec2.Height - 10 'Höhe der 4 Monatskalender mit 5 mm Abstand
                        rec2.Height = rec2.Height / 3
                        Dim a As Integer
                        For j As Integer = 1 To 3
                            For i As Integer = 1 To 4
                                ' Counts twelve months starting at Monat, row by row. For example,
                                ' with Monat = 5 the first row is 5 to 8, and at j = 3, i = 1 a =
                                ' 13, which is drawn as January of the next year.
                                a = (j - 1) * 4 + i + Monat - 1
                                If a <= 12 Then kal(My.Settings.Index).paintKalender(gr, a, My.Settings.Jahr, rec2) Else kal(My.Settings.Index).paintKalender(gr, a - 12, My.Settings.Jahr + 1, rec2)
                                rec2.X = rec2.X + rec2.Width + 5
                            Next i
                            ' After each row X goes back to the left: to rec1.X for full width, or
                            ' back by the four column steps when the block is centred.
                            If kal(My.Settings.Index).Breite = 0 Then
                                rec2.X = rec1.X
                            Else
                                rec2.X = rec2.X - 4 * (rec2.Width + 5)
                            End If
                            rec2.Y = rec2.Y + rec2.Height + 5
                        Next
                        rec1.Height = rec1.Height - (kal(My.Settings.Index).Höhe + 10)
                    Case 24, 25 'eine Seite 12 Monate in 12 Spalten
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                            rec2.Width = rec1.Width
                        Else
                            rec2.Width = kal(My.Settings.Index).Breite
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If
                        rec2.Height = kal(My.Settings.Index).Höhe
                        rec2.Y = rec1.Y + rec1.Height - rec2.Height - 10
                        ' Twelve columns with eleven 3 mm gaps use 33 mm. For example, at 270 mm
                        ' width each column is 19.75 mm.
                        rec2.Width = rec2.Width - 33 'Breite der 12 Monatskalender mit 3 mm Abstand
                        rec2.Width = rec2.Width / 12
                        Dim i As Integer
                        ' Months run from Monat for twelve columns; with Monat = 3 the tenth
                        ' column is December and the eleventh (i = 13) is January of the next
                        ' year.
                        For a As Integer = 1 To 12
                            i = a + Monat - 1
                            If i <= 12 Then kal(My.Settings.Index).paintKalender(gr, i, My.Settings.Jahr, rec2) Else kal(My.Settings.Index).paintKalender(gr, i - 12, My.Settings.Jahr + 1, rec2)
                            rec2.X = rec2.X + rec2.Width + 3
                        Next a
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                        Else
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If
                    Case 26 To 30 '6 Monate unten
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                            rec2.Width = rec1.Width
                        Else
                            rec2.Width = kal(My.Settings.Index).Breite
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If
                        rec2.Height = kal(My.Settings.Index).Höhe
                        rec2.Y = rec1.Y + rec1.Height - rec2.Height - 10
                        ' Six columns with five 2 mm gaps use 10 mm; months past December go into
                        ' the next year as in the twelve-column layout.
                        rec2.Width = rec2.Width - 10 'Breite der 6 Monatskalender mit 2 mm Abstand
                        rec2.Width = rec2.Width / 6
                        Dim i As Integer
                        For a As Integer = 1 To 6
                            i = a + Monat - 1
                            If i <= 12 Then kal(My.Settings.Index).paintKalender(gr, i, My.Settings.Jahr, rec2) Else kal(My.Settings.Index).paintKalender(gr, i - 12, My.Settings.Jahr + 1, rec2)
                            rec2.X = rec2.X + rec2.Width + 2
                        Next a
                        If kal(My.Settings.Index).Breite = 0 Then
                            rec2.X = rec1.X
                        Else
                            rec2.X = rec2.X + rec1.Width / 2 - rec2.Width / 2
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Only invalidates PictureBox1, so the control is repainted later by the WinForms message
    ''' loop, not during this call.
    ''' </summary>
    Sub refresh() 'Grafik wir new gezeichnet
        FormMain.PictureBox1.Invalidate()
    End Sub

    Sub addPath(ByVal pfad As Drawing2D.GraphicsPath)
        ' Grows pfade by one slot and stores a clone, so later changes to the caller's path do not
        ' alter the stored copy.
        ReDim Preserve pfade(pfade.GetUpperBound(0) + 1) : pfade(pfade.GetUpperBound(0)) = pfad.Clone
    End Sub

    ''' <summary>
    ''' Returns True only when Key equals the first 8 hex digits of a TripleDES MAC. The MAC key
    ''' comes from fixed text plus ReNr, and the MACed data is ReNr, Code, the program name and the
    ''' zero-padded major version plus fixed text. An empty ReNr or Key always gives False.
    ''' </summary>
    Function Lizenz(ByVal ReNr As String, ByVal Key As String, ByVal Code As String) As Boolean
        If ReNr <> "" And Key <> "" Then
            Dim b() As Byte = ASCIIEncoding.UTF8.GetBytes("SYDENOR" + ReNr + "Fehlermeldung: ")
            ' Takes the text before the first dot of Programmversion and pads it to two digits, so
            ' "3.2" gives "03". A version string without a dot makes InStr return 0, and Left then
            ' gets a length of -1 and throws.
            Dim s As String = Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1)
            If Len(s) < 2 Then s = "0" + s

            Dim s2 As String = ReNr + Code + My.Settings.Programmname + s + "omkh"
            Dim b2() As Byte = ASCIIEncoding.UTF8.GetBytes(s2)

            Dim myDes As New MACTripleDES(b)
            Dim l() As Byte = myDes.ComputeHash(b2)
            ' BitConverter writes uppercase hex pairs separated by dashes; with the dashes
            ' removed, hash bytes 0A 1B 2C 3D ... give "0A1B2C3D". The comparison is
            ' case-sensitive.
            If Key = Left(BitConverter.ToString(l).Replace("-", ""), 8) Then
                Return True
            End If
        End If
        Return False
    End Function


    ''' <summary>
    ''' Only hides ToolStripButton2 on the main form.
    ''' </summary>
    Sub freischalten() 'sorgt dafür das jemand der einen Key bezahlt hat nur beim ersten mal das erscheinen der Freischaltung sieht
        FormMain.ToolStripButton2.Visible = False
    End Sub


    ''' <summary>
    ''' Insets rec by BildRand, fits the month's picture into it without changing its aspect ratio,
    ''' draws the shadow, picture, frame and caption, and returns the picture's rectangle. If the
    ''' file does not exist, only the caption is drawn, and the inset rectangle itself is returned.
    ''' </summary>
    Public Function paintBild(ByVal gr As Graphics, ByVal rec As RectangleF, ByVal Monat As Integer) As RectangleF
        Dim r As New RectangleF
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center

        rec.X = rec.X + kal(My.Settings.Index).BildRand
        rec.Y = rec.Y + kal(My.Settings.Index).BildRand
        rec.Width = rec.Width - kal(My.Settings.Index).BildRand * 2
        rec.Height = rec.Height - kal(My.Settings.Index).BildRand * 2

        Dim bildDatei As String = ClassKalender.BildFile(Monat)
        If System.IO.File.Exists(bildDatei) Then
            Dim bmp As New Bitmap(bildDatei)
            ' The aspect ratio f is width divided by height; the picture is first sized to the
            ' full width and its height derived from f.
            Dim f As Single = bmp.Width / bmp.Height

            r.X = rec.X
            r.Y = rec.Y
            r.Width = rec.Width
            r.Height = r.Width / f

            ' If the full-width height does not fit, the height decides and the picture is centred
            ' horizontally. For example, in a 180 by 120 mm area a 4000 by 3000 pixel image (f =
            ' 1.333) would be 135 mm tall, so it becomes 160 by 120 and moves 10 mm right.
            If r.Height > rec.Height Then
                r.Height = rec.Height
                r.Width = r.Height * f
                r.X = r.X + rec.Width / 2 - r.Width / 2
            End If
            ' Centres vertically in every case, which has no effect when the height already fills
            ' the area.
            r.Y = r.Y + rec.Height / 2 - r.Height / 2

            ' The shadow is a filled rectangle offset right and down by BildSchattenStärke, drawn
            ' before the picture so the picture covers all of it except the offset edge.
            If kal(My.Settings.Index).BildSchattenStärke > 0 Then
                gr.FillRectangle(New SolidBrush(kal(My.Settings.Index).BildFarbeSchatten), r.X + kal(My.Settings.Index).BildSchattenStärke, r.Y + kal(My.Settings.Index).BildSchattenStärke, r.Width, r.Height)
            End If
            gr.DrawImage(bmp, r)
            ' Disposing right after drawing releases the image file, which a Bitmap created from a
            ' path keeps open for its lifetime.
            bmp.Dispose()
            If kal(My.Settings.Index).BildRahmenStärke > 0 Then
                gr.DrawRectangle(New Pen(kal(My.Settings.Index).BildFarbeRahmen, kal(My.Settings.Index).BildRahmenStärke), r.X, r.Y, r.Width, r.Height)
            End If

            rec = r
            ' Portrait layouts put the caption centred just below the picture, past the shadow
            ' offset plus 2 mm.
            If My.Settings.Index < 15 Then
                rec.Y = rec.Y + (rec.Height + kal(My.Settings.Index).BildSchattenStärke + 2)

                gr.DrawString(getBildtext(Monat), kal(My.Settings.Index).FontBildUnterschrift, New SolidBrush(kal(My.Settings.Index).FarbeBildUnterschrift), rec, sf)
            Else
                ' Landscape layouts put the caption inside the picture at its bottom left, 10 mm
                ' in from the left and 8 mm up from the bottom.
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Far
                rec.Height = rec.Height - 8
                rec.X = rec.X + 10
                gr.DrawString(getBildtext(Monat), kal(My.Settings.Index).FontBildUnterschrift, New SolidBrush(kal(My.Settings.Index).FarbeBildUnterschrift), rec, sf)
            End If
            Return r
        Else
            ' Without a picture the caption starts at the bottom edge of the area; Y is then put
            ' back so that the returned rectangle is the inset area itself.
            rec.Y = rec.Y + rec.Height
            gr.DrawString(getBildtext(Monat), kal(My.Settings.Index).FontBildUnterschrift, New SolidBrush(kal(My.Settings.Index).FarbeBildUnterschrift), rec, sf)
            rec.Y = rec.Y - rec.Height
            Return rec
        End If
    End Function

    Function getBildtext(ByVal Monat As Integer) As String
        Return ClassKalender.BildTitel(Monat)
    End Function

    ''' <summary>
    ''' Reads a file written by Save. When Init is True, the page, appointment, picture and holiday
    ''' data are read past without being applied, so only the background and the 101 style records
    ''' are taken over. On any error the message is shown, and fields read before the failure keep
    ''' their new values.
    ''' </summary>
    Sub Load(ByVal filename As String, ByVal Init As Boolean)
        Dim file As IO.FileStream = Nothing
        Try
            file = New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
            Dim br As New IO.BinaryReader(file)
            Dim intColor As Integer
            ' Save writes the program version first; a value starting with "1." marks the older
            ' layout in which appointments have no background colour.
            Dim version = br.ReadString

            ' The skip branch must consume exactly the same number and type of values as this
            ' branch, or every style field read later is shifted.
            If Init = False Then
                'Basis Laden
                My.Settings.SeiteRandLinks = br.ReadDecimal
                My.Settings.SeiteRandOben = br.ReadDecimal
                My.Settings.SeiteRandRechts = br.ReadDecimal
                My.Settings.SeiteRandUnten = br.ReadDecimal
                My.Settings.Jahr = br.ReadDecimal
                My.Settings.Land = br.ReadInt32
                My.Settings.TermineAnzeigen = br.ReadBoolean
                ClassKalender.Titel = br.ReadString
                ClassKalender.Fußzeile = br.ReadString
                ' For version 1 files each appointment is only a string, and its background is set
                ' to Transparent.
                If Left(version, 2) = "1." Then
                    For i As Integer = 1 To 12
                        For j As Integer = 1 To 31
                            ClassKalender.termin(i, j) = br.ReadString
                            ClassKalender.terminFarbeHintergrund(i, j) = Color.Transparent
                        Next
                    Next
                Else
                    For i As Integer = 1 To 12
                        For j As Integer = 1 To 31
                            ClassKalender.termin(i, j) = br.ReadString
                            intColor = br.ReadInt32
                            ClassKalender.terminFarbeHintergrund(i, j) = Color.FromArgb(intColor)
                        Next
                    Next
                End If

                ' Picture paths and captions are indexed 1 to 12, matching the months passed to
                ' paintBild.
                For i As Short = 1 To 12
                    ClassKalender.BildFile(i) = br.ReadString
                Next
                For i As Short = 1 To 12
                    ClassKalender.BildTitel(i) = br.ReadString
                Next

                My.Settings.DruckAusgleichX = br.ReadDecimal
                My.Settings.DruckAusgleichY = br.ReadDecimal

                'Feiertage aktivieren
                My.Settings.FeiertagAdvent = br.ReadBoolean
                My.Settings.FeiertagAllerheiligen = br.ReadBoolean
                My.Settings.FeiertagAnzeigen = br.ReadBoolean
                My.Settings.FeiertagAschermittwoch = br.ReadBoolean
                My.Settings.FeiertagBußundBettag = br.ReadBoolean
                My.Settings.FeiertagChristiHimmelfahrt = br.ReadBoolean
                My.Settings.FeiertagFronleichnam = br.ReadBoolean
                My.Settings.FeiertagHeiligabend = br.ReadBoolean
                My.Settings.FeiertagHeiligeDreiKönige = br.ReadBoolean
                My.Settings.FeiertagKarfreitag = br.ReadBoolean
                My.Settings.FeiertagMaifeiertag = br.ReadBoolean
                My.Settings.FeiertagMariaHimmelfahrt = br.ReadBoolean
                My.Settings.FeiertagMuttertag = br.ReadBoolean
                My.Settings.FeiertagNeujahr = br.ReadBoolean
                My.Settings.FeiertagOstermontag = br.ReadBoolean
                My.Settings.FeiertagOstersonntag = br.ReadBoolean
                My.Settings.FeiertagPfingstmontag = br.ReadBoolean
                My.Settings.FeiertagPfingstsonntag = br.ReadBoolean
                My.Settings.FeiertagReformationstag = br.ReadBoolean
                My.Settings.FeiertagRosenmontag = br.ReadBoolean
                My.Settings.FeiertagSilvester = br.ReadBoolean
                My.Settings.FeiertagTagDerDeutschenEinheit = br.ReadBoolean
                My.Settings.FeiertagValentinstag = br.ReadBoolean
                My.Settings.FeiertagWeihnachtsfeiertag1 = br.ReadBoolean
                My.Settings.FeiertagWeihnachtsfeiertag2 = br.ReadBoolean
                My.Settings.FeiertagWeißerSonntag = br.ReadBoolean
                My.Settings.FeiertagFaschingsdienstag = br.ReadBoolean
            Else
                'Wenn INIT = true dann die Werte überspringen
                br.ReadDecimal()
                br.ReadDecimal()
                br.ReadDecimal()
                br.ReadDecimal()
                br.ReadDecimal()
                br.ReadInt32()
                br.ReadBoolean()
                br.ReadString()
                br.ReadString()
                ' 372 iterations cover the 12 by 31 appointment grid, each with a colour Int32
                ' unless the file is version 1.
                For i As Integer = 0 To (31 * 12 - 1)
                    br.ReadString()
                    If Left(version, 2) <> "1." Then br.ReadInt32()
                Next

                ' 24 strings skip the 12 picture paths and then the 12 captions.
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()
                br.ReadString()

                br.ReadDecimal()
                br.ReadDecimal()

                ' 27 booleans skip the holiday switches, the same count the other branch reads.
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()
                br.ReadBoolean()

            End If

            ' The background colour, image path and transparency are read in both modes.
            intColor = br.ReadInt32
            My.Settings.Hintergrundfarbe = Color.FromArgb(intColor)
            My.Settings.HintergrundBild = br.ReadString
            My.Settings.HintergrundTransparenz = br.ReadDecimal

            ' Reads 101 style records, indices 0 to 100, each in the fixed order of nine fonts
            ' followed by colours, widths, flags and the page count, as Save writes them.
            For i As Integer = 0 To 100
                kal(i).FontBildUnterschrift = LoadFont(br)
                kal(i).FontDatumZahl = LoadFont(br)
                kal(i).FontFeiertag = LoadFont(br)
                kal(i).FontFußzeile = LoadFont(br)
                kal(i).FontMonat = LoadFont(br)
                kal(i).FontTermin = LoadFont(br)
                kal(i).FontTitel = LoadFont(br)
                kal(i).FontDatumWochentag = LoadFont(br)
                kal(i).FontWochennummer = LoadFont(br)

                intColor = br.ReadInt32
                kal(i).FarbeBildUnterschrift = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeDatum = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeDatumSo = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeFeiertag = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeFußzeile = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeMonat = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeTermin = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeTitel = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeWochennummer = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).BildFarbeRahmen = Color.FromArgb(intColor)
                kal(i).BildRahmenStärke = br.ReadSingle
                kal(i).BildRand = br.ReadSingle
                intColor = br.ReadInt32
                kal(i).BildFarbeSchatten = Color.FromArgb(intColor)
                kal(i).BildSchattenStärke = br.ReadSingle
                kal(i).RahmenStärke = br.ReadSingle
                intColor = br.ReadInt32
                kal(i).FarbeRahmen = Color.FromArgb(intColor)
                kal(i).SchattenStärke = br.ReadSingle
                intColor = br.ReadInt32
                kal(i).FarbeSchatten = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeBox1 = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeBox2 = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeBoxSonntag = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeBoxTermin = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeDatumSa = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeBoxSa = Color.FromArgb(intColor)
                intColor = br.ReadInt32
                kal(i).FarbeWochentag = Color.FromArgb(intColor)
                kal(i).Transparenz = br.ReadSingle
                kal(i).Spalten = br.ReadSingle
                kal(i).Höhe = br.ReadSingle
                kal(i).Breite = br.ReadSingle
                kal(i).PaintWochentagOben = br.ReadBoolean
                kal(i).PaintMonat = br.ReadBoolean
                kal(i).PaintTerminText = br.ReadBoolean
                kal(i).Querformat = br.ReadBoolean
                kal(i).Seitenanzahl = br.ReadSingle
            Next

            ' The text boxes are updated only after the whole stream has been read without an
            ' exception.
            file.Close()
            FormMain.TextBoxTitel.Text = ClassKalender.Titel
            FormMain.TextBoxFußzeile.Text = ClassKalender.Fußzeile

        Catch ex As Exception
            ' Errors such as a missing file or a truncated stream end up here and are only shown
            ' to the user.
            MessageBox.Show(ex.Message)
        Finally
            If file IsNot Nothing Then file.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the calendar file that Load reads, field for field, under the current version.
    ''' </summary>
    Sub Save(ByVal filename As String)
        ' Any exception is only shown in a message box; the data before the failure may already be
        ' written to the file.
        Try
            Dim file As New IO.FileStream(filename, IO.FileMode.Create, IO.FileAccess.Write)
            Dim bw As New IO.BinaryWriter(file)
            ' The version string leads the file so that Load can tell the older appointment layout
            ' from the current one.
            bw.Write(My.Settings.Programmversion)

            'Basis Speichern
            bw.Write(My.Settings.SeiteRandLinks)
            bw.Write(My.Settings.SeiteRandOben)
            bw.Write(My.Settings.SeiteRandRechts)
            bw.Write(My.Settings.SeiteRandUnten)
            ' Jahr and Land are converted to Decimal and Int32, because Load reads them with
            ' ReadDecimal and ReadInt32.
            bw.Write(CDec(My.Settings.Jahr))
            bw.Write(CInt(My.Settings.Land))
            bw.Write(My.Settings.TermineAnzeigen)
            bw.Write(ClassKalender.Titel)
            bw.Write(ClassKalender.Fußzeile)
            For i As Integer = 1 To 12
                For j As Integer = 1 To 31
                    ' Appending "" turns a Nothing entry into an empty string, which BinaryWriter
                    ' can write.
                    bw.Write(ClassKalender.termin(i, j) & "")
                    ' Every appointment colour is written, which is why files of this version
                    ' always take the colour branch in Load.
                    bw.Write(ClassKalender.terminFarbeHintergrund(i, j).ToArgb)
                Next
            Next

            For i As Short = 1 To 12
                bw.Write(ClassKalender.BildFile(i) & "")
            Next
            For i As Short = 1 To 12
                bw.Write(ClassKalender.BildTitel(i) & "")
            Next

            bw.Write(My.Settings.DruckAusgleichX)
            bw.Write(My.Settings.DruckAusgleichY)

            'Feiertage
            bw.Write(My.Settings.FeiertagAdvent)
            bw.Write(My.Settings.FeiertagAllerheiligen)
            bw.Write(My.Settings.FeiertagAnzeigen)
            bw.Write(My.Settings.FeiertagAschermittwoch)
            bw.Write(My.Settings.FeiertagBußundBettag)
            bw.Write(My.Settings.FeiertagChristiHimmelfahrt)
            bw.Write(My.Settings.FeiertagFronleichnam)
            bw.Write(My.Settings.FeiertagHeiligabend)
            bw.Write(My.Settings.FeiertagHeiligeDreiKönige)
            bw.Write(My.Settings.FeiertagKarfreitag)
            bw.Write(My.Settings.FeiertagMaifeiertag)
            bw.Write(My.Settings.FeiertagMariaHimmelfahrt)
            bw.Write(My.Settings.FeiertagMuttertag)
            bw.Write(My.Settings.FeiertagNeujahr)
            bw.Write(My.Settings.FeiertagOstermontag)
            bw.Write(My.Settings.FeiertagOstersonntag)
            bw.Write(My.Settings.FeiertagPfingstmontag)
            bw.Write(My.Settings.FeiertagPfingstsonntag)
            bw.Write(My.Settings.FeiertagReformationstag)
            bw.Write(My.Settings.FeiertagRosenmontag)
            bw.Write(My.Settings.FeiertagSilvester)
            bw.Write(My.Settings.FeiertagTagDerDeutschenEinheit)
            bw.Write(My.Settings.FeiertagValentinstag)
            bw.Write(My.Settings.FeiertagWeihnachtsfeiertag1)
            bw.Write(My.Settings.FeiertagWeihnachtsfeiertag2)
            bw.Write(My.Settings.FeiertagWeißerSonntag)
            bw.Write(My.Settings.FeiertagFaschingsdienstag)

            bw.Write(My.Settings.Hintergrundfarbe.ToArgb)
            bw.Write(My.Settings.HintergrundBild)
            bw.Write(My.Settings.HintergrundTransparenz)

            ' Writes all 101 style records, 0 to 100, in the same order Load reads them.
            For i As Integer = 0 To 100
                WriteFont(bw, kal(i).FontBildUnterschrift)
                WriteFont(bw, kal(i).FontDatumZahl)
                WriteFont(bw, kal(i).FontFeiertag)
                WriteFont(bw, kal(i).FontFußzeile)
                WriteFont(bw, kal(i).FontMonat)
                WriteFont(bw, kal(i).FontTermin)
                WriteFont(bw, kal(i).FontTitel)
                WriteFont(bw, kal(i).FontDatumWochentag)
                WriteFont(bw, kal(i).FontWochennummer)

                bw.Write(kal(i).FarbeBildUnterschrift.ToArgb)
                bw.Write(kal(i).FarbeDatum.ToArgb)
                bw.Write(kal(i).FarbeDatumSo.ToArgb)
                bw.Write(kal(i).FarbeFeiertag.ToArgb)
                bw.Write(kal(i).FarbeFußzeile.ToArgb)
                bw.Write(kal(i).FarbeMonat.ToArgb)
                bw.Write(kal(i).FarbeTermin.ToArgb)
                bw.Write(kal(i).FarbeTitel.ToArgb)
                bw.Write(kal(i).FarbeWochennummer.ToArgb)
                bw.Write(kal(i).BildFarbeRahmen.ToArgb)
                bw.Write(kal(i).BildRahmenStärke)
                bw.Write(kal(i).BildRand)
                bw.Write(kal(i).BildFarbeSchatten.ToArgb)
                bw.Write(kal(i).BildSchattenStärke)
                bw.Write(kal(i).RahmenStärke)
                bw.Write(kal(i).FarbeRahmen.ToArgb)
                bw.Write(kal(i).SchattenStärke)
                bw.Write(kal(i).FarbeSchatten.ToArgb)
                bw.Write(kal(i).FarbeBox1.ToArgb)
                bw.Write(kal(i).FarbeBox2.ToArgb)
                bw.Write(kal(i).FarbeBoxSonntag.ToArgb)
                bw.Write(kal(i).FarbeBoxTermin.ToArgb)
                bw.Write(kal(i).FarbeDatumSa.ToArgb)
                bw.Write(kal(i).FarbeBoxSa.ToArgb)
                bw.Write(kal(i).FarbeWochentag.ToArgb)
                bw.Write(kal(i).Transparenz)
                bw.Write(kal(i).Spalten)
                bw.Write(kal(i).Höhe)
                bw.Write(kal(i).Breite)
                bw.Write(kal(i).PaintWochentagOben)
                bw.Write(kal(i).PaintMonat)
                bw.Write(kal(i).PaintTerminText)
                bw.Write(kal(i).Querformat)
                bw.Write(kal(i).Seitenanzahl)
            Next

            file.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads one block of values without storing them: an Int32, a string and a Decimal, ten fonts,
    ''' eleven Int32 values and then a fixed mix of decimals, booleans and Int32s. The sequence
    ''' differs from the style records read by Load, so it only fits a stream written in this exact
    ''' layout.
    ''' </summary>
    Sub LoadLeer(ByVal b As IO.BinaryReader)
        b.ReadInt32()
        b.ReadString()
        b.ReadDecimal()
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        LoadFont(b)
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadDecimal()
        b.ReadDecimal()
        b.ReadInt32()
        b.ReadDecimal()
        b.ReadDecimal()
        b.ReadBoolean()
        b.ReadDecimal()
        b.ReadBoolean()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadInt32()
        b.ReadDecimal()
        b.ReadDecimal()
        b.ReadDecimal()
        b.ReadDecimal()
        b.ReadBoolean()
        b.ReadBoolean()
    End Sub

    ''' <summary>
    ''' A font is stored as its name, its size as Single, and four style flags in the order bold,
    ''' italic, underline, strikeout; LoadFont reads in the same order.
    ''' </summary>
    Sub WriteFont(ByVal b As IO.BinaryWriter, ByVal font As Font)
        b.Write(font.Name)
        b.Write(font.Size)
        b.Write(font.Bold)
        b.Write(font.Italic)
        b.Write(font.Underline)
        b.Write(font.Strikeout)
    End Sub

    ''' <summary>
    ''' Rebuilds a font from WriteFont's six fields, using the stored size in the font's default
    ''' unit, points.
    ''' </summary>
    Function LoadFont(ByVal b As IO.BinaryReader) As Font
        Dim schriftname As String = b.ReadString
        Dim größe As Single = b.ReadSingle
        Dim fett As Boolean = b.ReadBoolean
        Dim kursiv As Boolean = b.ReadBoolean
        Dim unterstrichen As Boolean = b.ReadBoolean
        Dim durchgestrichen As Boolean = b.ReadBoolean
        Dim fs As FontStyle
        ' Each FontStyle flag is a separate bit and each is added at most once, so adding them has
        ' the same result as combining them with Or.
        If fett = True Then fs += FontStyle.Bold
        If kursiv = True Then fs += FontStyle.Italic
        If durchgestrichen = True Then fs += FontStyle.Strikeout
        If unterstrichen = True Then fs += FontStyle.Underline
        Return New Font(schriftname, größe, fs)
    End Function

    ''' <summary>
    ''' Shifts each RGB channel by stärke and clamps it to 0..255; negative values darken. For
    ''' example, (250, 100, 0) with +20 gives (255, 120, 20), and with -30 gives (220, 70, 0).
    ''' </summary>
    Function FarbeHeller(ByVal farbe As Color, ByVal stärke As Integer) As Color
        Dim r As Integer = farbe.R + stärke : If r > 255 Then r = 255
        If r < 0 Then r = 0
        Dim g As Integer = farbe.G + stärke : If g > 255 Then g = 255
        If g < 0 Then g = 0
        Dim b As Integer = farbe.B + stärke : If b > 255 Then b = 255
        If b < 0 Then b = 0
        ' The result is always fully opaque, because this overload of FromArgb drops the original
        ' alpha.
        Return Color.FromArgb(r, g, b)
    End Function


    ''' <summary>
    ''' Swaps the double quote and Chr(250) in one direction: text with quotes has them replaced by
    ''' Chr(250), otherwise any Chr(250) is turned back into quotes. Empty input returns an empty
    ''' string.
    ''' </summary>
    Function stringSave(ByVal text As String) As String
        Dim temp As String = ""
        If text <> "" Then
            ' If text holds both characters, only the quotes are replaced, because the ElseIf is
            ' then skipped.
            If InStr(text, Chr(34)) > 0 Then
                text = Replace(text, Chr(34), Chr(250))
            ElseIf InStr(text, Chr(250)) > 0 Then
                text = Replace(text, Chr(250), Chr(34))
            End If
            temp = text
        End If
        stringSave = temp
    End Function


    ''' <summary>
    ''' Returns a new 24-bit RGB bitmap that fits inside rec while keeping the image's aspect ratio;
    ''' the caller owns the result, and the source image is left as it is.
    ''' </summary>
    Function bildVerkleinernAufStandardgröße(ByVal image As Bitmap, ByVal rec As RectangleF) As Bitmap
        Dim bildratio As Single = (image.Width / image.Height)
        Dim recratio As Single = rec.Width / rec.Height
        ' The wider ratio decides which side is bound. For example, a 400 by 300 image (1.333) in
        ' a 200 by 200 rectangle (1.0) becomes 200 by 150.
        If bildratio > recratio Then  'An der Breite orientieren
            ' Format24bppRgb has no alpha channel, so transparent parts of the source come out in
            ' the new bitmap's initial colour.
            Dim newBMP As New Bitmap(CInt(rec.Width), CInt(rec.Width / bildratio), Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(newBMP)
            g.DrawImage(image, 0, 0, newBMP.Width, newBMP.Height)
            g.Dispose()
            Return newBMP
        Else  'An der Höhe orientieren
            Dim newBMP As New Bitmap(CInt(rec.Height * bildratio), CInt(rec.Height), Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(newBMP)
            g.DrawImage(image, 0, 0, newBMP.Width, newBMP.Height)
            g.Dispose()
            Return newBMP
        End If

    End Function


    ''' <summary>
    ''' Builds a mailto URI from the arguments as given, without escaping, and starts it through the
    ''' shell's mail handler; any failure, such as no registered handler, is ignored.
    ''' </summary>
    Public Shared Sub MailSendenEasy(ByVal nach As String, ByVal Betreff As String, ByVal Text As String)
        Try
            System.Diagnostics.Process.Start("mailto:" + nach + "?subject=" + Betreff + "&body=" + Text)
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when both XML files could be read and processed, and False on any exception,
    ''' with no message; settings already changed before the failure stay changed.
    ''' </summary>
    Function GetUpdate() As Boolean
        Dim prgName As String
        Dim xml As New XmlDocument()
        Try
            ' With no resolver, XmlDocument does not fetch external DTDs or entities while
            ' loading.
            xml.XmlResolver = Nothing
            xml.Load(My.Settings.UpdateServer & "version.xml")
            Dim r As New XmlNodeReader(xml)
            prgName = My.Settings.Programmname
            ' The element looked up is the program name followed by the digits before the first
            ' dot of Programmversion, so name "Abc" with version "3.1" gives "Abc3".
            For i As Integer = 1 To Len(My.Settings.Programmversion)
                If Mid(My.Settings.Programmversion, i, 1) = "." Then Exit For
                prgName += Mid(My.Settings.Programmversion, i, 1)
            Next
            ' After the matching element, the values are taken purely by position: the text inside
            ' it, then the text of each of the next six elements, with three Reads stepping over
            ' an end tag, a start tag and onto the text. If the element occurs more than once, the
            ' last match wins.
            Do While r.ReadToFollowing(prgName)
                r.Read()
                VersionAktuell = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionAktuellLink = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionNews = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgrade = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgradeLink = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgradeNews = r.Value
                r.Read()
                r.Read()
                r.Read()
                VersionUpgradePreis = r.Value
            Loop
            ' Clears the pending update first, so a stale entry does not survive when no newer
            ' version is found.
            My.Settings.UpdateVorhanden = "" : My.Settings.UpdatePfad = ""
            If prg.vollversion = True Then
                ' Val compares only the leading numbers, so "3.2" beats "3.1"; "3.10" reads as 3.1
                ' and counts as lower than "3.9".
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionAktuell
                    My.Settings.UpdatePfad = prg.VersionAktuellLink
                    FormMain.ButtonUpdate.Visible = True
                Else
                    My.Settings.UpdateZähler = 0
                End If
            Else
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionUpgrade
                    My.Settings.UpdatePfad = prg.VersionUpgradeLink
                    FormMain.ButtonUpdate.Visible = True
                Else
                    My.Settings.UpdateZähler = 0
                End If
            End If

            ' Only the full version checks vliste.xml. NichtGezahlt is reset to False and set to
            ' True when any Nr element's text equals the stored invoice number.
            If prg.vollversion = True Then
                Dim xml2 As New XmlDocument()
                xml2.XmlResolver = Nothing
                xml2.Load(My.Settings.UpdateServer & "vliste.xml")
                Dim r2 As New XmlNodeReader(xml2)
                My.Settings.NichtGezahlt = False
                Do While r2.ReadToFollowing("Nr")
                    r2.Read()
                    If r2.Value = setting.Rechnungsnummer Then
                        My.Settings.NichtGezahlt = True
                    End If
                Loop
            End If
            Return True

        Catch ex As Exception
            ' Network, parse and conversion errors all land here, and the caller sees only False.
            Return False
        End Try
    End Function

End Class
