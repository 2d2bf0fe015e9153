''' <summary>
''' Draws one month of a calendar as a grid of day cells inside a given rectangle, and supplies the
''' date data that drawing needs: appointments and per-day background colours in shared month-by-day
''' arrays, the holiday tables, Easter, German weekday and month names, and ISO calendar weeks.
''' paintKalender is the entry point. It first calls SetFeiertage for the year, which derives the
''' movable feasts from GetEasterDate and writes names and flags into ModuleInit.prg, and only
''' afterwards reads them back per day through GetFeiertag. Fonts, PaintMonat and PaintWochentagOben
''' come from ModuleInit.kal(My.Settings.Index), while column count, colours, border, shadow and
''' transparency come from the instance being called. Appointments, their colours, images and titles
''' are Shared, so every instance and every year sees the same entries. The week helpers build on
''' each other: GetDayOfWeek feeds GetStartOfCalendarWeek, which GetNumberOfCalenderWeeks and
''' GetCalendarWeek use to place a date in its week.
''' </summary>
Public Class ClassKalender
    ''' <summary>
    ''' Immutable pair of an ISO week number and the year that week belongs to, which can differ
    ''' from the date's own year; for example, 1 January 2021 gives week 53 of 2020.
    ''' </summary>
    Public Structure CalendarWeek
        Public ReadOnly Week As Integer
        Public ReadOnly Year As Integer

        Public Sub New(ByVal weekValue As Integer, ByVal yearValue As Integer)
            Me.Week = weekValue
            Me.Year = yearValue
        End Sub

        ''' <summary>
        ''' Formats as "KW", then the week, then the year, so week 7 of 2024 becomes "KW 7 2024".
        ''' </summary>
        Public Overrides Function ToString() As String
            Return String.Format("KW {0} {1}", Week, Year)
        End Function
    End Structure
    ''' <summary>
    ''' Appointment texts indexed by (month, day) with bounds 0..12 and 0..50, so months 1 to 12 and
    ''' days 1 to 31 fit and index 0 is not touched by the paint loop. Being Shared, there is one
    ''' set for all instances and all years.
    ''' </summary>
    Private Shared _termin(12, 50) As String
    ''' <summary>
    ''' Optional per-day cell colour, indexed like _termin. An unset entry is Color.Empty, whose
    ''' ToArgb is 0, and paintKalender reads that as no colour.
    ''' </summary>
    Private Shared _terminFarbeHintergrund(12, 50) As System.Drawing.Color
    ''' <summary>
    ''' Shared like the appointment arrays, so one value serves all instances.
    ''' </summary>
    Public Shared Property jahr As Integer
        Get
            Return _jahr
        End Get
        Set(Value As Integer)
            _jahr = Value
        End Set
    End Property
    ''' <summary>
    ''' Indexed access to _termin by month and day; indices outside 0..12 or 0..50 throw
    ''' IndexOutOfRangeException. GetTermin reads through this, so the year plays no part in the
    ''' lookup.
    ''' </summary>
    Public Shared Property termin(ByVal monat As Integer, ByVal tag As Integer) As String
        Get
            Return _termin(monat, tag)
        End Get
        Set(ByVal Value As String)
            _termin(monat, tag) = Value
        End Set
    End Property

    ''' <summary>
    ''' Shared per-month arrays with bounds 0..12, indexed by month number.
    ''' </summary>
    Public Shared BildFile(12) As String
    Public Shared BildTitel(12) As String
    Public Shared imageMonat(12) As Bitmap
    ''' <summary>
    ''' Reads and writes _terminFarbeHintergrund. Leaving an entry empty or giving it alpha 0 makes
    ''' paintKalender fall through to its other background rules for that day.
    ''' </summary>
    Public Shared Property terminFarbeHintergrund(ByVal monat As Integer, ByVal tag As Integer) As Drawing.Color
        Get
            Return _terminFarbeHintergrund(monat, tag)
        End Get
        Set(ByVal Value As Drawing.Color)
            _terminFarbeHintergrund(monat, tag) = Value
        End Set
    End Property
    ''' <summary>
    ''' One title and one footer string shared by all instances.
    ''' </summary>
    Public Shared Titel As String
    Public Shared Fußzeile As String
    Public Property BildRand As Single
        Get
            Return _bildRand
        End Get
        Set(ByVal Value As Single)
            _bildRand = Value
        End Set
    End Property
    ''' <summary>
    ''' Pen width of the cell border; 0 or less draws no border at all.
    ''' </summary>
    Public Property RahmenStärke As Single
        Get
            Return _rahmenStärke
        End Get
        Set(ByVal Value As Single)
            _rahmenStärke = Value
        End Set
    End Property
    Public Property BildRahmenStärke As Single
        Get
            Return _bildRahmenStärke
        End Get
        Set(ByVal Value As Single)
            _bildRahmenStärke = Value
        End Set
    End Property
    Public Property BildSchattenStärke As Single
        Get
            Return _bildSchattenStärke
        End Get
        Set(ByVal Value As Single)
            _bildSchattenStärke = Value
        End Set
    End Property
    ''' <summary>
    ''' Offset of the cell shadow to the right and down; 0 or less draws no shadow.
    ''' </summary>
    Public Property SchattenStärke As Single
        Get
            Return _schattenStärke
        End Get
        Set(ByVal Value As Single)
            _schattenStärke = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed as the alpha argument of Color.FromArgb for every cell and shadow fill, replacing
    ''' each colour's own alpha. It must lie between 0 and 255; for example, 128 draws every fill
    ''' half transparent.
    ''' </summary>
    Public Property Transparenz As Single
        Get
            Return _transparenz
        End Get
        Set(ByVal Value As Single)
            _transparenz = Value
        End Set
    End Property
    ''' <summary>
    ''' Number of day columns per row. paintKalender has dedicated layouts for 1 (one day per row),
    ''' 2 (two columns filled top to bottom), 7 (weekday-aligned weeks) and 31 (all days in one
    ''' row). Other counts fill row by row, starting with day 1 in the first column.
    ''' </summary>
    Public Property Spalten As Single
        Get
            Return _spalten
        End Get
        Set(ByVal Value As Single)
            _spalten = Value
        End Set
    End Property
    Public Property Höhe As Single
        Get
            Return _höhe
        End Get
        Set(ByVal Value As Single)
            _höhe = Value
        End Set
    End Property
    Public Property Breite As Single
        Get
            Return _breite
        End Get
        Set(ByVal Value As Single)
            _breite = Value
        End Set
    End Property
    Public Property Seitenanzahl As Single
        Get
            Return _seitenanzahl
        End Get
        Set(ByVal Value As Single)
            _seitenanzahl = Value
        End Set
    End Property
    Public Property PaintTerminText As Boolean
        Get
            Return _paintTerminText
        End Get
        Set(ByVal Value As Boolean)
            _paintTerminText = Value
        End Set
    End Property
    ''' <summary>
    ''' paintKalender reads this, like PaintWochentagOben and the fonts, from
    ''' ModuleInit.kal(My.Settings.Index) rather than from the instance it runs on.
    ''' </summary>
    Public Property PaintMonat As Boolean
        Get
            Return _paintMonat
        End Get
        Set(ByVal Value As Boolean)
            _paintMonat = Value
        End Set
    End Property
    ''' <summary>
    ''' Only takes effect with 7 columns; the weekday names are then drawn once as a header row
    ''' instead of inside each cell.
    ''' </summary>
    Public Property PaintWochentagOben As Boolean
        Get
            Return _paintWochentagOben
        End Get
        Set(ByVal Value As Boolean)
            _paintWochentagOben = Value
        End Set
    End Property
    Public Property Querformat As Boolean
        Get
            Return _querformat
        End Get
        Set(ByVal Value As Boolean)
            _querformat = Value
        End Set
    End Property
    Public Property FontTitel As Font
        Get
            Return _fontTitel
        End Get
        Set(ByVal Value As Font)
            _fontTitel = Value
        End Set
    End Property
    Public Property FontMonat As Font
        Get
            Return _fontMonat
        End Get
        Set(ByVal Value As Font)
            _fontMonat = Value
        End Set
    End Property
    ''' <summary>
    ''' Besides drawing day numbers, this font is measured with "22" and "28" to find how far the
    ''' weekday name and the appointment text are pushed right.
    ''' </summary>
    Public Property FontDatumZahl As Font
        Get
            Return _fontDatumZahl
        End Get
        Set(ByVal Value As Font)
            _fontDatumZahl = Value
        End Set
    End Property
    Public Property FontDatumWochentag As Font
        Get
            Return _fontDatumWochentag
        End Get
        Set(ByVal Value As Font)
            _fontDatumWochentag = Value
        End Set
    End Property

    Public Property FontFeiertag As Font
        Get
            Return _fontFeiertag
        End Get
        Set(ByVal Value As Font)
            _fontFeiertag = Value
        End Set
    End Property
    Public Property FontTermin As Font
        Get
            Return _fontTermin
        End Get
        Set(ByVal Value As Font)
            _fontTermin = Value
        End Set
    End Property
    Public Property FontBildUnterschrift As Font
        Get
            Return _fontBildUnterschrift
        End Get
        Set(ByVal Value As Font)
            _fontBildUnterschrift = Value
        End Set
    End Property
    Public Property FontFußzeile As Font
        Get
            Return _fontFußzeile
        End Get
        Set(ByVal Value As Font)
            _fontFußzeile = Value
        End Set
    End Property
    Public Property FontWochennummer As Font
        Get
            Return _fontWochennummer
        End Get
        Set(ByVal Value As Font)
            _fontWochennummer = Value
        End Set
    End Property

    Public Property FarbeTitel As Drawing.Color
        Get
            Return _farbeTitel
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeTitel = Value
        End Set
    End Property
    Public Property FarbeMonat As Drawing.Color
        Get
            Return _farbeMonat
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeMonat = Value
        End Set
    End Property
    Public Property FarbeDatum As Drawing.Color
        Get
            Return _farbeDatum
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeDatum = Value
        End Set
    End Property
    ''' <summary>
    ''' Colour of the day number and weekday name on Sundays and on days counted as full holidays.
    ''' </summary>
    Public Property FarbeDatumSo As Drawing.Color
        Get
            Return _farbeDatumSo
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeDatumSo = Value
        End Set
    End Property
    Public Property FarbeFeiertag As Drawing.Color
        Get
            Return _farbeFeiertag
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeFeiertag = Value
        End Set
    End Property
    Public Property FarbeTermin As Drawing.Color
        Get
            Return _farbeTermin
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeTermin = Value
        End Set
    End Property
    Public Property FarbeBildUnterschrift As Drawing.Color
        Get
            Return _farbeBildUnterschrift
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeBildUnterschrift = Value
        End Set
    End Property
    Public Property FarbeFußzeile As Drawing.Color
        Get
            Return _farbeFußzeile
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeFußzeile = Value
        End Set
    End Property
    Public Property BildFarbeRahmen As Drawing.Color
        Get
            Return _bildFarbeRahmen
        End Get
        Set(ByVal Value As Drawing.Color)
            _bildFarbeRahmen = Value
        End Set
    End Property
    Public Property BildFarbeSchatten As Drawing.Color
        Get
            Return _bildFarbeSchatten
        End Get
        Set(ByVal Value As Drawing.Color)
            _bildFarbeSchatten = Value
        End Set
    End Property
    Public Property FarbeRahmen As Drawing.Color
        Get
            Return _farbeRahmen
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeRahmen = Value
        End Set
    End Property
    Public Property FarbeSchatten As Drawing.Color
        Get
            Return _farbeSchatten
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeSchatten = Value
        End Set
    End Property
    ''' <summary>
    ''' FarbeBox1 and FarbeBox2 alternate with each row, starting with FarbeBox1; in the two-column
    ''' layout they alternate with each day.
    ''' </summary>
    Public Property FarbeBox1 As Drawing.Color
        Get
            Return _farbeBox1
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeBox1 = Value
        End Set
    End Property
    Public Property FarbeBox2 As Drawing.Color
        Get
            Return _farbeBox2
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeBox2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Background for Sundays and full holidays. An exact pure white turns this fill off, and the
    ''' alternating row colours show instead.
    ''' </summary>
    Public Property FarbeBoxSonntag As Drawing.Color
        Get
            Return _farbeBoxSonntag
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeBoxSonntag = Value
        End Set
    End Property
    ''' <summary>
    ''' Background for days with appointment text while TermineAnzeigen is on; an exact pure white
    ''' turns it off.
    ''' </summary>
    Public Property FarbeBoxTermin As Drawing.Color
        Get
            Return _farbeBoxTermin
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeBoxTermin = Value
        End Set
    End Property
    Public Property FarbeWochentag As Drawing.Color
        Get
            Return _farbeWochentag
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeWochentag = Value
        End Set
    End Property
    Public Property FarbeBoxSa As Drawing.Color
        Get
            Return _farbeBoxSa
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeBoxSa = Value
        End Set
    End Property
    Public Property FarbeDatumSa As Drawing.Color
        Get
            Return _farbeDatumSa
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeDatumSa = Value
        End Set
    End Property
    ''' <summary>
    ''' Colour of the week number drawn in Monday cells.
    ''' </summary>
    Public Property FarbeWochennummer As Drawing.Color
        Get
            Return _farbeWochennummer
        End Get
        Set(ByVal Value As Drawing.Color)
            _farbeWochennummer = Value
        End Set
    End Property

    ''' <summary>
    ''' Per-instance backing fields; unlike the appointment data, these can differ between
    ''' instances.
    ''' </summary>
    Private _bildRand As Single
    Private _rahmenStärke As Single
    Private _bildRahmenStärke As Single
    Private _bildSchattenStärke As Single
    Private _schattenStärke As Single
    Private _transparenz As Single
    Private _spalten As Single
    Private _höhe As Single
    Private _breite As Single
    Private _seitenanzahl As Single
    Private _paintTerminText As Boolean
    Private _paintMonat As Boolean
    Private _paintWochentagOben As Boolean
    Private _querformat As Boolean
    Private _fontTitel As System.Drawing.Font
    Private _fontMonat As System.Drawing.Font
    Private _fontDatumZahl As System.Drawing.Font
    Private _fontDatumWochentag As System.Drawing.Font
    Private _fontFeiertag As System.Drawing.Font
    Private _fontTermin As System.Drawing.Font
    Private _fontBildUnterschrift As System.Drawing.Font
    Private _fontFußzeile As System.Drawing.Font
    Private _fontWochennummer As System.Drawing.Font

    Private _farbeTitel As Drawing.Color
    Private _farbeMonat As Drawing.Color
    Private _farbeDatum As Drawing.Color
    Private _farbeDatumSo As System.Drawing.Color
    Private _farbeFeiertag As System.Drawing.Color
    Private _farbeTermin As System.Drawing.Color
    Private _farbeBildUnterschrift As System.Drawing.Color
    Private _farbeFußzeile As System.Drawing.Color
    Private _bildFarbeRahmen As System.Drawing.Color
    Private _bildFarbeSchatten As System.Drawing.Color
    Private _farbeRahmen As System.Drawing.Color
    Private _farbeSchatten As System.Drawing.Color
    Private _farbeBox1 As System.Drawing.Color
    Private _farbeBox2 As System.Drawing.Color
    Private _farbeBoxSonntag As System.Drawing.Color
    Private _farbeBoxTermin As System.Drawing.Color
    Private _farbeWochentag As System.Drawing.Color
    Private _farbeBoxSa As System.Drawing.Color
    Private _farbeDatumSa As System.Drawing.Color
    Private _farbeWochennummer As System.Drawing.Color
    ''' <summary>
    ''' Backing field of the Shared jahr property.
    ''' </summary>
    Private Shared _jahr As Integer

    ''' <summary>
    ''' Draws the month into rec in this order: an optional month heading, an optional weekday
    ''' header, then for each day a shadow, background, border, week number, day number, weekday
    ''' name, holiday name and appointment text. Each heading shrinks rec from the top before the
    ''' row height is computed, so the cells share whatever space remains.
    ''' </summary>
    Sub paintKalender(ByVal gr As Graphics, ByVal Monat As Integer, ByVal kalenderJahr As Integer, ByVal rec As RectangleF)
        Dim feiertagText, terminText As String
        Dim sft As New StringFormat
        Dim spaltenBreite As Decimal
        Dim zeilen As Integer
        Dim ersterWochentag As Integer
        Dim textHöhe As Single
        Dim zeilenHöhe, posX, posY As Decimal
        Dim zelle, datumRect As RectangleF
        Dim tag As Integer
        Dim wechsel As Boolean
        Dim zahlBreite As Single

        ' For example, a rec 700 wide with 7 columns gives columns 100 wide.
        spaltenBreite = rec.Width / Spalten
        ' Rows before the corrections below: 7 columns give 4, 2 give 15, 1 gives 31 and 31 give
        ' 1.
        zeilen = Math.Floor(31 / Spalten)
        If Spalten > 15 And Spalten < 31 Then zeilen = 2
        ' A 7-column month can start on any weekday, so one extra row is reserved. Together with
        ' the remainder row this gives 4 + 1 + 1 = 6 rows, enough for a 31-day month that starts
        ' on a Saturday or Sunday.
        If Spalten = 7 Then zeilen += 1

        ' Days left over after the full rows take one more row. For 7 columns, 31 - 4*7 = 3,
        ' which adds one row; for 2 columns, day 16 gets the 16th row.
        If 31 Mod Spalten > 0 Then zeilen += 1
        ' With wechsel false, the first row is filled with FarbeBox1.
        tag = 1
        wechsel = False
        ' Width of a two-digit number in the date font; the in-cell weekday name is shifted right
        ' by this amount so it sits after the day number.
        zahlBreite = gr.MeasureString("22", ModuleInit.kal(My.Settings.Index).FontDatumZahl, 1000).Width
        ' Must run before any GetFeiertag call, because the holiday tables are not keyed by year
        ' and still hold whichever year was computed last.
        SetFeiertage(kalenderJahr)
        ' The month name is drawn at the top of rec, and rec then loses the text height plus 30%;
        ' a 20-pixel heading moves the grid down by 26.
        If ModuleInit.kal(My.Settings.Index).PaintMonat Then
            gr.DrawString(getMonat(Monat), ModuleInit.kal(My.Settings.Index).FontMonat, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeMonat), rec, sft)

            textHöhe = gr.MeasureString(getMonat(Monat), ModuleInit.kal(My.Settings.Index).FontMonat, rec.Size, sft).Height
            textHöhe += textHöhe * 0.3
            rec.Y = rec.Y + textHöhe
            rec.Height = rec.Height - textHöhe
        End If
        ' The header row exists only in the 7-column layout. Its names run Monday to Sunday,
        ' matching the first-day offset computed before the loop, and rec then shrinks by 1.5
        ' times the header height.
        If ModuleInit.kal(My.Settings.Index).PaintWochentagOben And Spalten = 7 Then
            textHöhe = gr.MeasureString("Mo", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, rec.Size, sft).Height
            zelle.X = rec.X
            zelle.Y = rec.Y
            zelle.Width = spaltenBreite
            zelle.Height = textHöhe
            sft.Alignment = StringAlignment.Center
            gr.DrawString("Mo", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeWochentag), zelle, sft)
            zelle.X = zelle.X + zelle.Width
            gr.DrawString("Di", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeWochentag), zelle, sft)
            zelle.X = zelle.X + zelle.Width
            gr.DrawString("Mi", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeWochentag), zelle, sft)
            zelle.X = zelle.X + zelle.Width
            gr.DrawString("Do", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeWochentag), zelle, sft)
            zelle.X = zelle.X + zelle.Width
            gr.DrawString("Fr", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeWochentag), zelle, sft)
            zelle.X = zelle.X + zelle.Width
            gr.DrawString("Sa", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeWochentag), zelle, sft)
            zelle.X = zelle.X + zelle.Width
            gr.DrawString("So", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(ModuleInit.kal(My.Settings.Index).FarbeWochentag), zelle, sft)
            zelle.X = zelle.X + zelle.Width
            textHöhe += textHöhe * 0.5
            rec.Y = rec.Y + textHöhe
            rec.Height = rec.Height - textHöhe
        End If
        ' Row height is taken from what remains after the headings; for example, 600 high with 6
        ' rows gives rows 100 high.
        zeilenHöhe = rec.Height / zeilen
        posX = rec.X
        posY = rec.Y
        ' Weekday returns 1 for Sunday through 7 for Saturday. A month starting on Monday (2)
        ' begins in the first column, Wednesday (4) is shifted 2 columns, and Sunday (1) goes to
        ' the last column, 6 columns in.
        If Spalten = 7 Then
            ersterWochentag = Weekday(New DateTime(kalenderJahr, Monat, tag))
            If ersterWochentag = 1 Then posX += (6 * spaltenBreite)
            If ersterWochentag > 2 Then posX += (ersterWochentag - 2) * spaltenBreite
        End If
        ' One pass per day; position, row toggle and day number carry over between passes.
        Do
            terminText = GetTermin(kalenderJahr, Monat, tag)
            feiertagText = GetFeiertag(kalenderJahr, Monat, tag)
            ' A half-holiday (name kept but its setting off) loses its name for the highlight
            ' tests below unless FeiertageDeaktivAnzeigen is set. The later drawing of the holiday
            ' name calls GetFeiertag again and does not use this variable.
            If ModuleInit.prg.Halbfeiertag(Monat, tag) And My.Settings.FeiertageDeaktivAnzeigen = False Then feiertagText = ""
            zelle.X = posX
            zelle.Y = posY
            zelle.Width = spaltenBreite
            zelle.Height = zeilenHöhe
            ' The shadow is filled first, offset right and down, so the cell drawn over it leaves
            ' only a strip visible along two sides.
            If SchattenStärke > 0 Then
                gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeSchatten)), zelle.X + SchattenStärke, zelle.Y + SchattenStärke, zelle.Width, zelle.Height)
            End If
            ' Background priority: first an explicit per-day colour with non-zero ARGB and alpha,
            ' then the appointment colour for days with text, then the Sunday/holiday colour, then
            ' the alternating row colours. A level whose colour is exact pure white is skipped.
            If My.Settings.TermineAnzeigen And terminFarbeHintergrund(Monat, tag).ToArgb <> 0 And terminFarbeHintergrund(Monat, tag).A > 0 Then
                gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, terminFarbeHintergrund(Monat, tag))), zelle)
            Else
                If My.Settings.TermineAnzeigen And terminText <> "" And FarbeBoxTermin.ToArgb <> Color.White.ToArgb Then
                    gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBoxTermin)), zelle)
                Else
                    ' Sundays get this fill even when holidays are hidden. Holidays count only
                    ' when they are not half-holidays and FeiertagAnzeigen is set.
                    If ((feiertagText <> "" And ModuleInit.prg.Halbfeiertag(Monat, tag) = False And My.Settings.FeiertagAnzeigen) Or GetWochentag(kalenderJahr, Monat, tag) = "So") And FarbeBoxSonntag.ToArgb <> Color.White.ToArgb Then
                        gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBoxSonntag)), zelle)
                    Else
                        If wechsel Then
                            gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBox2)), zelle)
                        Else
                            gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBox1)), zelle)
                        End If
                    End If
                End If
            End If
            If RahmenStärke > 0 Then
                gr.DrawRectangle(New System.Drawing.Pen(FarbeRahmen, RahmenStärke), zelle.X, zelle.Y, zelle.Width, zelle.Height)
            End If
            ' Week numbers go into Monday cells only. In cells wider than 10 px the number is
            ' right-aligned and vertically centred, 2 px in from the right edge; in narrower cells
            ' it is centred at the bottom.
            If My.Settings.WocheAnzeigen Then
                If GetWochentag(kalenderJahr, Monat, tag) = "Mo" Then
                    If zelle.Width > 10 Then
                        zelle.Width = zelle.Width - 2
                        sft.LineAlignment = StringAlignment.Center
                        sft.Alignment = StringAlignment.Far
                    Else
                        sft.LineAlignment = StringAlignment.Far
                        sft.Alignment = StringAlignment.Center
                    End If
                    ' GetCalendarWeek touches no instance fields, so taking it from
                    ' ModuleInit.kalender yields the same number as calling it on this instance.
                    gr.DrawString(CStr(ModuleInit.kalender.GetCalendarWeek(New DateTime(kalenderJahr, Monat, tag)).Week), ModuleInit.kal(My.Settings.Index).FontWochennummer, New SolidBrush(FarbeWochennummer), zelle, sft)
                    ' The width is restored only in the branch that reduced it, which is
                    ' recognised by the alignment just set. This leaves the cell rectangle
                    ' unchanged for the drawing that follows.
                    If sft.Alignment = StringAlignment.Far Then
                        zelle.Width = zelle.Width + 2
                    End If
                End If
            End If
            ' Insets per layout: with 31 columns the text is centred and 1 px is trimmed top and
            ' bottom. Other layouts left-align and trim 1 px left and right, and also top and
            ' bottom when the cell is taller than 5 px.
            sft.LineAlignment = StringAlignment.Near
            If Spalten = 31 Then
                sft.Alignment = StringAlignment.Center
                zelle.Y = zelle.Y + 1
                zelle.Height = zelle.Height - 2
            ElseIf Spalten = 1 Then
                sft.Alignment = StringAlignment.Near
                zelle.X = zelle.X + 1
                zelle.Width = zelle.Width - 2
            Else
                sft.Alignment = StringAlignment.Near
                zelle.X = zelle.X + 1
                zelle.Width = zelle.Width - 2
                If zelle.Height > 5 Then
                    zelle.Y = zelle.Y + 1
                    zelle.Height = zelle.Height - 2
                End If
            End If
            ' The day number gets its own copy of the inset cell, because zelle is shifted around
            ' next for the weekday name.
            datumRect.X = zelle.X
            datumRect.Y = zelle.Y
            datumRect.Width = zelle.Width
            datumRect.Height = zelle.Height
            ' Uses the same Sunday/full-holiday rule as the background; Saturdays get the normal
            ' date colour here.
            If (feiertagText <> "" And ModuleInit.prg.Halbfeiertag(Monat, tag) = False And My.Settings.FeiertagAnzeigen) Or GetWochentag(kalenderJahr, Monat, tag) = "So" Then
                gr.DrawString(CStr(tag), ModuleInit.kal(My.Settings.Index).FontDatumZahl, New SolidBrush(FarbeDatumSo), datumRect, sft)
            Else
                gr.DrawString(CStr(tag), ModuleInit.kal(My.Settings.Index).FontDatumZahl, New SolidBrush(FarbeDatum), datumRect, sft)
            End If
            ' The weekday name goes into each cell unless the 7-column header already shows it.
            If ModuleInit.kal(My.Settings.Index).PaintWochentagOben = False Or Spalten <> 7 Then
                ' Moves right past the day number and down by the difference between the two
                ' fonts' heights above the baseline (line height minus its descent share), so both
                ' texts share a baseline. For example, a 20 px number font whose descent is 0.2 of
                ' its line spacing gives 16; a 10 px weekday font gives 8, so the name moves down
                ' 8.
                If Spalten < 31 Then
                    zelle.X = zelle.X + zahlBreite
                    zelle.Y = zelle.Y + (ModuleInit.kal(My.Settings.Index).FontDatumZahl.GetHeight(gr) - ModuleInit.kal(My.Settings.Index).FontDatumZahl.GetHeight(gr) * ModuleInit.kal(My.Settings.Index).FontDatumZahl.FontFamily.GetCellDescent(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style) / ModuleInit.kal(My.Settings.Index).FontDatumZahl.FontFamily.GetLineSpacing(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style))
                    zelle.Y = zelle.Y - (ModuleInit.kal(My.Settings.Index).FontDatumWochentag.GetHeight(gr) - ModuleInit.kal(My.Settings.Index).FontDatumWochentag.GetHeight(gr) * ModuleInit.kal(My.Settings.Index).FontDatumWochentag.FontFamily.GetCellDescent(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style) / ModuleInit.kal(My.Settings.Index).FontDatumWochentag.FontFamily.GetLineSpacing(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style))

                Else 'Januar 2011 zu schmal
                    ' In the 31-column layout the cells are narrow, so the name goes one line
                    ' (plus 30%) below the centred number instead of beside it.
                    textHöhe = gr.MeasureString("Mo", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, rec.Size, sft).Height
                    textHöhe += textHöhe * 0.3
                    zelle.Y = zelle.Y + textHöhe

                End If
                If (feiertagText <> "" And ModuleInit.prg.Halbfeiertag(Monat, tag) = False And My.Settings.FeiertagAnzeigen) Or GetWochentag(kalenderJahr, Monat, tag) = "So" Then
                    gr.DrawString(GetWochentag(kalenderJahr, Monat, tag), ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(FarbeDatumSo), zelle, sft)
                Else
                    gr.DrawString(GetWochentag(kalenderJahr, Monat, tag), ModuleInit.kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(FarbeDatum), zelle, sft)
                End If
                ' Reverses exactly the shifts made above, so the holiday and appointment text
                ' start again from the inset cell. The 31-column branch subtracts the textHöhe
                ' measured in this same pass.
                If Spalten < 31 Then
                    zelle.X = zelle.X - zahlBreite
                    zelle.Y = zelle.Y - (ModuleInit.kal(My.Settings.Index).FontDatumZahl.GetHeight(gr) - ModuleInit.kal(My.Settings.Index).FontDatumZahl.GetHeight(gr) * ModuleInit.kal(My.Settings.Index).FontDatumZahl.FontFamily.GetCellDescent(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style) / ModuleInit.kal(My.Settings.Index).FontDatumZahl.FontFamily.GetLineSpacing(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style))
                    zelle.Y = zelle.Y + (ModuleInit.kal(My.Settings.Index).FontDatumWochentag.GetHeight(gr) - ModuleInit.kal(My.Settings.Index).FontDatumWochentag.GetHeight(gr) * ModuleInit.kal(My.Settings.Index).FontDatumWochentag.FontFamily.GetCellDescent(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style) / ModuleInit.kal(My.Settings.Index).FontDatumWochentag.FontFamily.GetLineSpacing(ModuleInit.kal(My.Settings.Index).FontDatumZahl.Style))
                Else
                    zelle.Y = zelle.Y - textHöhe
                End If

            End If
            ' Holiday names need a cell wider than 20 px. They go top-right, or right and
            ' vertically centred in cells under 8 px high.
            If My.Settings.FeiertagAnzeigen And zelle.Width > 20 Then
                If zelle.Height < 8 Then
                    sft.Alignment = StringAlignment.Far
                    sft.LineAlignment = StringAlignment.Center
                Else
                    sft.Alignment = StringAlignment.Far
                    sft.LineAlignment = StringAlignment.Near
                End If

                If GetFeiertag(kalenderJahr, Monat, tag) <> "" Then
                    ' Half-holidays are shown, in the plain date colour, only when
                    ' FeiertageDeaktivAnzeigen is on; full holidays use FarbeFeiertag.
                    If ModuleInit.prg.Halbfeiertag(Monat, tag) And My.Settings.FeiertageDeaktivAnzeigen Then
                        gr.DrawString(GetFeiertag(kalenderJahr, Monat, tag), ModuleInit.kal(My.Settings.Index).FontFeiertag, New SolidBrush(FarbeDatum), zelle, sft)
                    ElseIf ModuleInit.prg.Halbfeiertag(Monat, tag) = False Then
                        gr.DrawString(GetFeiertag(kalenderJahr, Monat, tag), ModuleInit.kal(My.Settings.Index).FontFeiertag, New SolidBrush(FarbeFeiertag), zelle, sft)
                    End If
                End If
            End If
            ' Appointment text sits bottom-left, or vertically centred in short cells. It starts
            ' after the width of "28" in the date font and, when the weekday name is in the cell,
            ' after the width of "Mo" as well, so it does not overlap either.
            If My.Settings.TermineAnzeigen And zelle.Width > 20 Then
                If zelle.Height < 8 Then
                    sft.Alignment = StringAlignment.Near
                    sft.LineAlignment = StringAlignment.Center
                Else
                    sft.Alignment = StringAlignment.Near
                    sft.LineAlignment = StringAlignment.Far
                End If
                zelle.X = zelle.X + gr.MeasureString("28", ModuleInit.kal(My.Settings.Index).FontDatumZahl, rec.Size, sft).Width
                zelle.Width = zelle.Width - gr.MeasureString("28", ModuleInit.kal(My.Settings.Index).FontDatumZahl, rec.Size, sft).Width


                If ModuleInit.kal(My.Settings.Index).PaintWochentagOben = False Or Spalten <> 7 Then
                    zelle.X = zelle.X + gr.MeasureString("Mo", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, rec.Size, sft).Width
                    zelle.Width = zelle.Width - gr.MeasureString("Mo", ModuleInit.kal(My.Settings.Index).FontDatumWochentag, rec.Size, sft).Width
                End If
                If GetTermin(kalenderJahr, Monat, tag) <> "" Then
                    gr.DrawString(GetTermin(kalenderJahr, Monat, tag), ModuleInit.kal(My.Settings.Index).FontTermin, New SolidBrush(FarbeTermin), zelle, sft)
                End If
            End If
            ' Two columns fill top to bottom: each day moves down one row and flips the row
            ' colour. After day 16 the next day starts at the top of the right column, giving days
            ' 1 to 16 on the left and 17 to 31 on the right, which matches the 16 rows computed
            ' above.
            If Spalten = 2 Then
                posY = posY + zeilenHöhe
                wechsel = Not wechsel
                If tag = 16 Then
                    posX = posX + spaltenBreite
                    posY = rec.Y
                End If

            Else
                ' Other layouts fill row by row. The 2 px tolerance catches a last column whose
                ' summed position lands just short of the right edge, and each new row flips the
                ' row colour.
                posX = posX + spaltenBreite
                If posX >= rec.X + rec.Width - 2 Then
                    posX = rec.X
                    posY = posY + zeilenHöhe
                    wechsel = Not wechsel
                End If
            End If
            ' Stops after the month's last day, for example after 29 in February 2024; the check
            ' against 31 caps the loop on its own.
            tag = tag + 1
            If tag > 31 Then Exit Do
            If tag > Date.DaysInMonth(kalenderJahr, Monat) Then Exit Do
        Loop
    End Sub
    ''' <summary>
    ''' The year is not used: appointments are kept per month and day only, so the same entries
    ''' appear in every year.
    ''' </summary>
    Function GetTermin(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As String
        Return termin(monat, tag)
    End Function
    ''' <summary>
    ''' Reads the table that SetFeiertage filled. The year argument plays no part, so the result
    ''' belongs to the year of the most recent SetFeiertage call.
    ''' </summary>
    Function GetFeiertag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As String
        Return ModuleInit.prg.Feiertag(monat, tag)
    End Function
    ''' <summary>
    ''' Clears names and half-holiday flags for all 12 × 31 slots, then writes each entry. Most
    ''' entries always get their name; when their setting is off, the date is only flagged as a
    ''' half-holiday, which paintKalender shows optionally in the plain date colour and never
    ''' highlights. Tag der Deutschen Einheit and Nationalfeiertag are named only when their setting
    ''' is on and are never flagged. Entries are written in sequence, so on a shared date the later
    ''' name wins, while a flag set by either entry stays set.
    ''' </summary>
    Sub SetFeiertage(ByVal jahr As Integer)
        Dim monat As Integer
        Dim tag As Integer
        ' Easter Sunday of the year; every movable feast below is an offset from it. For example,
        ' Easter on 31 March 2024 puts Rosenmontag 48 days earlier, on 12 February.
        Dim ostern As DateTime = GetEasterDate(jahr)
        For monat = 1 To 12
            For tag = 1 To 31
                ModuleInit.prg.Feiertag(monat, tag) = ""
                ModuleInit.prg.Halbfeiertag(monat, tag) = False
            Next
        Next

        'rosenmontag 48 Tage vor ostersonntag
        ModuleInit.prg.Feiertag(ostern.AddDays(-48).Month, ostern.AddDays(-48).Day) = "Rosenmontag"
        If My.Settings.FeiertagRosenmontag = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(-48).Month, ostern.AddDays(-48).Day) = True
        'Fastnacht 47 Tage vor ostersonntag
        ModuleInit.prg.Feiertag(ostern.AddDays(-47).Month, ostern.AddDays(-47).Day) = "Fastnacht"
        If My.Settings.FeiertagFaschingsdienstag = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(-47).Month, ostern.AddDays(-47).Day) = True
        'Aschermittwoch 46 Tage vor ostersonntag
        ModuleInit.prg.Feiertag(ostern.AddDays(-46).Month, ostern.AddDays(-46).Day) = "Aschermittwoch"
        If My.Settings.FeiertagAschermittwoch = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(-46).Month, ostern.AddDays(-46).Day) = True
        'Karfreitag
        ModuleInit.prg.Feiertag(ostern.AddDays(-2).Month, ostern.AddDays(-2).Day) = "Karfreitag"
        If My.Settings.FeiertagKarfreitag = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(-2).Month, ostern.AddDays(-2).Day) = True
        'Ostersonntag
        ModuleInit.prg.Feiertag(ostern.Month, ostern.Day) = "Ostersonntag"
        If My.Settings.FeiertagOstersonntag = False Then ModuleInit.prg.Halbfeiertag(ostern.Month, ostern.Day) = True
        'Ostermontag
        ModuleInit.prg.Feiertag(ostern.AddDays(1).Month, ostern.AddDays(1).Day) = "Ostermontag"
        If My.Settings.FeiertagOstermontag = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(1).Month, ostern.AddDays(1).Day) = True
        'weisser sonntag
        ModuleInit.prg.Feiertag(ostern.AddDays(7).Month, ostern.AddDays(7).Day) = "WeißerSonntag"
        If My.Settings.FeiertagWeißerSonntag = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(7).Month, ostern.AddDays(7).Day) = True
        'Christi Himmelfahrt
        ModuleInit.prg.Feiertag(ostern.AddDays(39).Month, ostern.AddDays(39).Day) = "Chr. Himmelfahrt"
        If My.Settings.FeiertagChristiHimmelfahrt = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(39).Month, ostern.AddDays(39).Day) = True
        'Pfingstsonntag
        ModuleInit.prg.Feiertag(ostern.AddDays(49).Month, ostern.AddDays(49).Day) = "Pfingstsonntag"
        If My.Settings.FeiertagPfingstsonntag = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(49).Month, ostern.AddDays(49).Day) = True
        'pfingstmontag
        ModuleInit.prg.Feiertag(ostern.AddDays(50).Month, ostern.AddDays(50).Day) = "Pfingstmontag"
        If My.Settings.FeiertagPfingstmontag = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(50).Month, ostern.AddDays(50).Day) = True
        'Muttertag
        If My.Settings.FeiertagMuttertag Then
            ' Weekday of 1 May, counted from Monday = 0 to Sunday = 6; 14 - w1 is then the second
            ' Sunday in May. A 1 May on a Monday gives 14 May, and one on a Sunday gives 8 May.
            Dim w1 As Integer = (New DateTime(jahr, 5, 1).DayOfWeek + 6) Mod 7
            Dim m1 As Integer = 14 - w1

            Dim dt As New DateTime(jahr, 5, m1)
            'Nicht an Pfingsten
            If dt = ostern.AddDays(49) Then
                ' Moves one week earlier when the date coincides with Pfingstsonntag (Easter +
                ' 49).
                dt = dt.AddDays(-7)
            End If
            ModuleInit.prg.Feiertag(dt.Month, dt.Day) = "Muttertag"
            ' Muttertag is always flagged as a half-holiday, so it never gets the holiday
            ' highlight.
            ModuleInit.prg.Halbfeiertag(dt.Month, dt.Day) = True
        End If
        'fronleichnam
        ModuleInit.prg.Feiertag(ostern.AddDays(60).Month, ostern.AddDays(60).Day) = "Fronleichnam"
        If My.Settings.FeiertagFronleichnam = False Then ModuleInit.prg.Halbfeiertag(ostern.AddDays(60).Month, ostern.AddDays(60).Day) = True
        'Buß- und Bettag: Mittwoch 11 Tage vor dem 1. Advent
        Dim dt2 As New DateTime(jahr, 12, 25)
        ' w2 is the weekday of 25 December with Monday = 0. m2 steps back to the last Sunday
        ' strictly before it, the fourth Advent Sunday; if the 25th is itself a Sunday, that is 7
        ' days back.
        Dim w2 As Integer = (dt2.DayOfWeek + 6) Mod 7
        Dim m2 As Integer = 0 - w2 - 1
        ' Three weeks before the fourth Advent Sunday is the first Advent Sunday, which this
        ' variable holds; Buß- und Bettag is the Wednesday 11 days before that. For 2024: 25
        ' December is a Wednesday, so this gives 22 December, then 1 December, then 20 November.
        Dim bußbettag As DateTime = dt2.AddDays(m2 - 21)
        ModuleInit.prg.Feiertag(bußbettag.AddDays(-11).Month, bußbettag.AddDays(-11).Day) = "Buß- u.Bettag"
        If My.Settings.FeiertagBußundBettag = False Then ModuleInit.prg.Halbfeiertag(bußbettag.AddDays(-11).Month, bußbettag.AddDays(-11).Day) = True
        'adventssonntage
        If My.Settings.FeiertagAdvent Then ModuleInit.prg.Feiertag(bußbettag.Month, bußbettag.Day) = "1.Advent"
        If My.Settings.FeiertagAdvent Then ModuleInit.prg.Feiertag(bußbettag.AddDays(7).Month, bußbettag.AddDays(7).Day) = "2.Advent"
        If My.Settings.FeiertagAdvent Then ModuleInit.prg.Feiertag(bußbettag.AddDays(14).Month, bußbettag.AddDays(14).Day) = "3.Advent"
        If My.Settings.FeiertagAdvent Then ModuleInit.prg.Feiertag(bußbettag.AddDays(21).Month, bußbettag.AddDays(21).Day) = "4.Advent"
        If My.Settings.FeiertagAdvent = False Then

            ModuleInit.prg.Halbfeiertag(bußbettag.Month, bußbettag.Day) = True
            ModuleInit.prg.Halbfeiertag(bußbettag.AddDays(7).Month, bußbettag.AddDays(7).Day) = True
            ModuleInit.prg.Halbfeiertag(bußbettag.AddDays(14).Month, bußbettag.AddDays(14).Day) = True
            ModuleInit.prg.Halbfeiertag(bußbettag.AddDays(21).Month, bußbettag.AddDays(21).Day) = True
        End If
        'Neujahr
        ModuleInit.prg.Feiertag(1, 1) = "Neujahr"
        If My.Settings.FeiertagNeujahr = False Then ModuleInit.prg.Halbfeiertag(1, 1) = True
        'heilige 3 könige
        ModuleInit.prg.Feiertag(1, 6) = "Hlg.Dr. Könige"
        If My.Settings.FeiertagHeiligeDreiKönige = False Then ModuleInit.prg.Halbfeiertag(1, 6) = True
        'valentinstag
        If My.Settings.FeiertagValentinstag Then ModuleInit.prg.Feiertag(2, 14) = "Valentinstag"
        ' Valentinstag is flagged as a half-holiday whatever the setting, so it is at most shown
        ' and never highlighted.
        ModuleInit.prg.Halbfeiertag(2, 14) = True
        'Maifeiertag
        ModuleInit.prg.Feiertag(5, 1) = "Maifeiertag"
        If My.Settings.FeiertagMaifeiertag = False Then ModuleInit.prg.Halbfeiertag(5, 1) = True
        'Maria Himmelfahrt 15.8
        ModuleInit.prg.Feiertag(8, 15) = "Maria Himmelfahrt"
        If My.Settings.FeiertagMariaHimmelfahrt = False Then ModuleInit.prg.Halbfeiertag(8, 15) = True
        'Tag der Deutschen Einheit 3.10
        If My.Settings.FeiertagTagDerDeutschenEinheit Then ModuleInit.prg.Feiertag(10, 3) = "Tag d.Dt. Einheit"
        'nationalfeiertag 26.10
        If My.Settings.FeiertagNationalfeiertag Then ModuleInit.prg.Feiertag(10, 26) = "Nationalfeiertag"
        'reformationstag
        ModuleInit.prg.Feiertag(10, 31) = "Reformationstag"
        If My.Settings.FeiertagReformationstag = False Then ModuleInit.prg.Halbfeiertag(10, 31) = True
        'allerheiligen
        ModuleInit.prg.Feiertag(11, 1) = "Allerheiligen"
        If My.Settings.FeiertagAllerheiligen = False Then ModuleInit.prg.Halbfeiertag(11, 1) = True
        'Heiligabend
        ModuleInit.prg.Feiertag(12, 24) = "Heiligabend"
        If My.Settings.FeiertagHeiligabend = False Then ModuleInit.prg.Halbfeiertag(12, 24) = True
        'Weihnachtsfeiertage
        ModuleInit.prg.Feiertag(12, 25) = "1. Weihnachtsf."
        ' With Bundesland.Bayern the two Christmas days get the alternative names; their flags
        ' still follow their own settings.
        If My.Settings.Land = Bundesland.Bayern Then ModuleInit.prg.Feiertag(12, 25) = "Christtag"
        If My.Settings.FeiertagWeihnachtsfeiertag1 = False Then ModuleInit.prg.Halbfeiertag(12, 25) = True
        ModuleInit.prg.Feiertag(12, 26) = "2. Weihnachtsf."
        If My.Settings.Land = Bundesland.Bayern Then ModuleInit.prg.Feiertag(12, 26) = "Stefanitag"
        If My.Settings.FeiertagWeihnachtsfeiertag2 = False Then ModuleInit.prg.Halbfeiertag(12, 26) = True
        'silvester
        ModuleInit.prg.Feiertag(12, 31) = "Silvester"
        If My.Settings.FeiertagSilvester = False Then ModuleInit.prg.Halbfeiertag(12, 31) = True

    End Sub
    ''' <summary>
    ''' Returns Easter Sunday and throws ArgumentOutOfRangeException below year 1. Years after 1582
    ''' use the Gregorian computation and earlier years the Julian one; both pack month and day into
    ''' one count that is split by 31.
    ''' </summary>
    Function GetEasterDate(ByVal year As Integer) As System.DateTime
        If year < 1 Then
            Throw New System.ArgumentOutOfRangeException( _
                "Berechnung des Osterdatums nur ab dem Jahr 1 möglich")
        End If

        Dim a, b, c, d, e, f, g As Integer
        Dim m, n As Integer
        Dim month, day As Integer

        ' Trace for 2024: a = 10, b = 20, c = 24, d = 5, e = 0, f = 1, g = 6, m = 4, i = 6, k = 0,
        ' n = 5, and a then becomes 0. So 4 + 5 + 114 = 123 gives month 123 \ 31 = 3 and day 123
        ' Mod 31 + 1 = 31, that is 31 March.
        If year > 1582 Then
            ' Hauptrechnung (gueltig 1583..4099, Gregorianischer Kalender)
            a = year Mod 19
            b = year \ 100
            c = year Mod 100

            d = b \ 4
            e = b Mod 4

            f = (b + 8) \ 25
            g = (b - f + 1) \ 3

            m = (19 * a + b - d - g + 15) Mod 30

            Dim i As Integer = c \ 4
            Dim k As Integer = c Mod 4

            n = (32 + 2 * e + 2 * i - m - k) Mod 7

            ' a is reused here as a correction term, so its earlier value (year Mod 19) is lost
            ' after this line.
            a = (a + 11 * m + 22 * n) \ 451

            ' Integer division of the packed count by 31 yields the month (3 or 4), and the
            ' remainder plus one yields the day.
            month = (m + n - 7 * a + 114) \ 31
            day = ((m + n - 7 * a + 114) Mod 31) + 1

            Return New System.DateTime(year, month, day)

        Else
            ' Hauptrechnung fuer den Julianischen Kalender (gueltig 1..1582)
            a = year Mod 4
            b = year Mod 7
            c = year Mod 19
            d = (19 * c + 15) Mod 30
            e = (2 * a + 4 * b - d + 34) Mod 7

            ' Same packing as the Gregorian branch: the month comes from (d + e + 114) \ 31 and
            ' the day from the remainder plus one.
            month = (d + e + 114) \ 31
            day = ((d + e + 114) Mod 31) + 1

            Return New System.DateTime(year, month, day)
        End If

    End Function 'GetEasterDate
    ''' <summary>
    ''' Two-letter German weekday abbreviation based on Weekday, where 1 is Sunday. paintKalender
    ''' compares the result with "So" and "Mo", so these exact strings matter.
    ''' </summary>
    Function GetWochentag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As String
        Dim wochentag As String = "" 'zur Namensgebung wird die Zahl des Dayofweek um eins erhöht.
        Select Case Weekday(New DateTime(jahr, monat, tag))
            Case 1
                wochentag = "So"
            Case 2
                wochentag = "Mo"
            Case 3
                wochentag = "Di"
            Case 4
                wochentag = "Mi"
            Case 5
                wochentag = "Do"
            Case 6
                wochentag = "Fr"
            Case 7
                wochentag = "Sa"

        End Select
        Return wochentag
    End Function
    ''' <summary>
    ''' German month name for 1 to 12; any other number gives an empty string.
    ''' </summary>
    Function getMonat(ByVal Monat As Integer) As String
        Dim monatsname As String = ""
        Select Case Monat
            Case 1
                monatsname = "Januar"
            Case 2
                monatsname = "Februar"
            Case 3
                monatsname = "März"
            Case 4
                monatsname = "April"
            Case 5
                monatsname = "Mai"
            Case 6
                monatsname = "Juni"
            Case 7
                monatsname = "Juli"
            Case 8
                monatsname = "August"
            Case 9
                monatsname = "September"
            Case 10
                monatsname = "Oktober"
            Case 11
                monatsname = "November"
            Case 12
                monatsname = "Dezember"

        End Select
        Return monatsname
    End Function	'getMonat

    Public Shared Function GetDayOfWeek(ByVal [date] As DateTime) As Integer
        ' One for Monday, ..., seven for Sunday.
        Return (([date].DayOfWeek + 6) Mod 7) + 1
    End Function
    ''' <summary>
    ''' Start of the ISO week calendarWeek. 4 January always lies in week 1, so stepping back to its
    ''' Monday gives the start of week 1, and each further week adds 7 days. For 2020, 4 January is
    ''' a Saturday (6), so week 1 starts on 30 December 2019.
    ''' </summary>
    Public Shared Function GetStartOfCalendarWeek( _
        ByVal year As Integer, ByVal calendarWeek As Integer) As DateTime
        Dim start As DateTime = New DateTime(year, 1, 4)
        Dim dayOfWeek As Integer = GetDayOfWeek(start)
        Return start.AddDays(1 - dayOfWeek).AddDays((calendarWeek - 1) * 7)
    End Function
    ''' <summary>
    ''' Gives 52 or 53: the distance between consecutive week-1 Mondays divided by 7. For 2020 that
    ''' is 30 December 2019 to 4 January 2021, 371 days, giving 53.
    ''' </summary>
    Public Shared Function GetNumberOfCalenderWeeks(ByVal year As Integer) As Integer

        Dim spanne As TimeSpan = GetStartOfCalendarWeek(year + 1, 1).Subtract( _
            GetStartOfCalendarWeek(year, 1))
        Return spanne.Days \ 7
    End Function
    ''' <summary>
    ''' Compares the date with the week-1 Monday of its own year and of the next year. For 15
    ''' February 2024, week 1 begins on 1 January 2024, 45 days earlier, so 45 \ 7 + 1 gives week 7.
    ''' For 1 January 2021, which precedes that year's week-1 Monday (4 January), the last branch
    ''' gives week 53 of 2020.
    ''' </summary>
    Public Function GetCalendarWeek(ByVal dateOfInterest As System.DateTime) _
        As ClassKalender.CalendarWeek
        Dim currentYear As Integer = dateOfInterest.Year
        Dim beginningOfYear As DateTime = GetStartOfCalendarWeek(currentYear, 1)
        Dim beginningOfNextYear As DateTime = _
            GetStartOfCalendarWeek(currentYear + 1, 1)

        ' For example, 30 December 2019 equals the week-1 Monday of 2020 and therefore gives KW 1
        ' 2020.
        If (dateOfInterest >= beginningOfNextYear) Then
            ' December 29th -, 31st belongs to first calendar week of next year.
            Return New ClassKalender.CalendarWeek(1, currentYear + 1)

        ElseIf (dateOfInterest >= beginningOfYear) Then
            ' January 1st -, January 4th might belong to last calendar week of
            ' previous year.
            Return New ClassKalender.CalendarWeek( _
                dateOfInterest.Subtract(beginningOfYear).Days \ 7 + 1, _
                currentYear)

        Else
            ' GetCalendarWeek(new DateTime(1, 1, 1)) throws an exception.
            Return New ClassKalender.CalendarWeek( _
                GetNumberOfCalenderWeeks(currentYear - 1), currentYear - 1)
        End If
    End Function
End Class
