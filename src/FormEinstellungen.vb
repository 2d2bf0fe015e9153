''' <summary>
''' Settings dialog that edits the look of one calendar entry, kal(My.Settings.Index), which every
''' read and write in this form goes through. Load copies the entry's numbers, colours and check
''' boxes into the controls. Colour and font buttons open the shared ColorDialog1 or FontDialog1
''' preloaded with the current value and write the choice straight into the entry. Numeric fields
''' write back while the user edits them, and übernehmen copies all numeric and check-box fields at
''' once. OK and Übernehmen both call übernehmen and then prg.refresh(), and OK also closes the
''' form, while a picture box previews the font and colour of the text element picked in
''' ComboBoxSchriftart and is redrawn after each change.
''' </summary>
Public Class FormEinstellungen

    ''' <summary>
    ''' Sets the dialog result first, so a caller of ShowDialog can tell the form was confirmed. The
    ''' control values are then applied before prg.refresh(), so the refresh works with the final
    ''' numbers and check boxes rather than the ones loaded at start.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        übernehmen()
        prg.refresh()
        Me.Close()
    End Sub

    ''' <summary>
    ''' FontDialog1 is preloaded with the stored title font, so the dialog opens on it. On Cancel
    ''' the entry keeps its font. Each Schrift and Farbe handler below follows this same load, show
    ''' and store pattern for exactly one field of the entry.
    ''' </summary>
    Private Sub ButtonSchriftTitel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The assignment only presets the dialog; the entry changes only on the OK branch below.
        FontDialog1.Font = kal(My.Settings.Index).FontTitel

        If FontDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FontTitel = FontDialog1.Font

        End If
    End Sub

    Private Sub ButtonSchriftMonat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FontDialog1.Font = kal(My.Settings.Index).FontMonat
        If FontDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FontMonat = FontDialog1.Font

        End If
    End Sub

    Private Sub ButtonSchriftBildtext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FontDialog1.Font = kal(My.Settings.Index).FontBildUnterschrift
        If FontDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FontBildUnterschrift = FontDialog1.Font

        End If
    End Sub

    Private Sub ButtonSchriftDatum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FontDialog1.Font = kal(My.Settings.Index).FontDatumZahl
        If FontDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FontDatumZahl = FontDialog1.Font

        End If
    End Sub

    Private Sub ButtonSchriftTermin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FontDialog1.Font = kal(My.Settings.Index).FontTermin
        If FontDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FontTermin = FontDialog1.Font

        End If

    End Sub

    Private Sub ButtonSchriftFußzeile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FontDialog1.Font = kal(My.Settings.Index).FontFußzeile
        If FontDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FontFußzeile = FontDialog1.Font

        End If
    End Sub

    ''' <summary>
    ''' Same pattern with ColorDialog1 for the title colour. The chosen colour goes into the entry
    ''' at once, without waiting for OK or Übernehmen.
    ''' </summary>
    Private Sub ButtonFarbeTitel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ColorDialog1.Color = kal(My.Settings.Index).FarbeTitel

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeTitel = ColorDialog1.Color

        End If
    End Sub

    Private Sub ButtonFarbeMonat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ColorDialog1.Color = kal(My.Settings.Index).FarbeMonat
        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeMonat = ColorDialog1.Color

        End If
    End Sub

    Private Sub ButtonFarbeBildtext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ColorDialog1.Color = kal(My.Settings.Index).FarbeBildUnterschrift
        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeBildUnterschrift = ColorDialog1.Color

        End If
    End Sub

    Private Sub ButtonFarbeDatum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ColorDialog1.Color = kal(My.Settings.Index).FarbeDatum
        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeDatum = ColorDialog1.Color

        End If
    End Sub

    ''' <summary>
    ''' Sunday date colour, kept separate from FarbeDatum. The preview draws both with the same
    ''' font, FontDatumZahl.
    ''' </summary>
    Private Sub ButtonFarbeDatumSo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ColorDialog1.Color = kal(My.Settings.Index).FarbeDatumSo
        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeDatumSo = ColorDialog1.Color

        End If
    End Sub

    Private Sub ButtonFarbeTermin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ColorDialog1.Color = kal(My.Settings.Index).FarbeTermin
        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeTermin = ColorDialog1.Color

        End If
    End Sub

    ''' <summary>
    ''' Footer colour; the preview shows it at ComboBoxSchriftart index 9.
    ''' </summary>
    Private Sub Button1FarbeFußzeile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ColorDialog1.Color = kal(My.Settings.Index).FarbeFußzeile
        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeFußzeile = ColorDialog1.Color

        End If
    End Sub

    ''' <summary>
    ''' Applies the values without closing, so the user can see the result after prg.refresh() and
    ''' go on editing in the same dialog.
    ''' </summary>
    Private Sub ButtonÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonÜbernehmen.Click
        übernehmen()
        prg.refresh()
    End Sub

    ''' <summary>
    ''' Copies the entry into the controls. Setting ComboBoxSchriftart to index 0 raises
    ''' SelectedIndexChanged, which repaints the preview with the title sample. Assigning a
    ''' NumericUpDown.Value outside its Minimum..Maximum throws ArgumentOutOfRangeException, so
    ''' stored values must lie within the ranges set on the controls. The ValueChanged handlers do
    ''' not write back here, because the controls are not focused while Load runs.
    ''' </summary>
    Private Sub FormEinstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings Schrift Laden
        ComboBoxSchriftart.SelectedIndex = 0

        'Setting Kalender laden
        NumericUpDownBildRahmenStärke.Value = kal(My.Settings.Index).BildRahmenStärke
        NumericUpDownBildSchattenStärke.Value = kal(My.Settings.Index).BildSchattenStärke
        NumericUpDownBildrand.Value = kal(My.Settings.Index).BildRand
        NumericUpDownKalenderBreite.Value = kal(My.Settings.Index).Breite
        NumericUpDownKalenderSchattenstärke.Value = kal(My.Settings.Index).SchattenStärke
        NumericUpDownKalenderRahmenstärke.Value = kal(My.Settings.Index).RahmenStärke
        ' The control shows the inverse of the stored value. A stored Transparenz of 55 appears as
        ' 200, and übernehmen maps it back with the same 255 minus step, so 200 becomes 55 again.
        NumericUpDownTransparenz.Value = 255 - kal(My.Settings.Index).Transparenz
        NumericUpDownKalenderSchattenstärke.Value = kal(My.Settings.Index).SchattenStärke
        ' The colour buttons double as swatches: their BackColor shows the stored colour, and
        ' their click handlers update the swatch together with the entry.
        ButtonBildRahmenFarbe.BackColor = kal(My.Settings.Index).BildFarbeRahmen
        ButtonBildSchattenFarbe.BackColor = kal(My.Settings.Index).BildFarbeSchatten
        ButtonKalenderFarbeBox1.BackColor = kal(My.Settings.Index).FarbeBox1
        ButtonKalenderFarbeBox2.BackColor = kal(My.Settings.Index).FarbeBox2
        ButtonKalenderFarbeBoxSo.BackColor = kal(My.Settings.Index).FarbeBoxSonntag
        ButtonKalenderFarbeBoxTermin.BackColor = kal(My.Settings.Index).FarbeBoxTermin
        ButtonKalenderFarbeRahmen.BackColor = kal(My.Settings.Index).FarbeRahmen
        ButtonKalenderFarbeSchatten.BackColor = kal(My.Settings.Index).FarbeSchatten

        NumericUpDownKalenderHöhe.Value = kal(My.Settings.Index).Höhe
        ' Spalten has no ValueChanged handler, so a changed column count reaches the entry only
        ' through übernehmen, that is through OK or Übernehmen.
        NumericUpDownKalenderSpalten.Value = kal(My.Settings.Index).Spalten

        ' Both check boxes are likewise applied only in übernehmen; toggling them alone changes
        ' nothing in the entry.
        CheckBoxKalenderWochentagOben.Checked = kal(My.Settings.Index).PaintWochentagOben
        CheckBoxKalenderMonatOBen.Checked = kal(My.Settings.Index).PaintMonat
    End Sub

    ''' <summary>
    ''' Stores the chosen picture frame colour and repaints the button swatch to match. On Cancel
    ''' both stay as they were.
    ''' </summary>
    Private Sub ButtonBildRahmenFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBildRahmenFarbe.Click

        ColorDialog1.Color = kal(My.Settings.Index).BildFarbeRahmen

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).BildFarbeRahmen = ColorDialog1.Color
            ButtonBildRahmenFarbe.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same as the frame colour, for the picture shadow colour and its swatch.
    ''' </summary>
    Private Sub ButtonBildSchattenFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBildSchattenFarbe.Click

        ColorDialog1.Color = kal(My.Settings.Index).BildFarbeSchatten

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).BildFarbeSchatten = ColorDialog1.Color
            ButtonBildSchattenFarbe.BackColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' Copies every numeric field and both check boxes into the entry. Fonts and colours are left
    ''' alone because their dialog handlers have already written them. NumericUpDown values are
    ''' Decimal and are converted to Single for the entry, the column count included. Because this
    ''' runs on every OK, the numbers on screen always win over any value written live before.
    ''' </summary>
    Sub übernehmen()
        kal(My.Settings.Index).BildRahmenStärke = Convert.ToSingle(NumericUpDownBildRahmenStärke.Value)
        kal(My.Settings.Index).BildSchattenStärke = Convert.ToSingle(NumericUpDownBildSchattenStärke.Value)
        kal(My.Settings.Index).BildRand = Convert.ToSingle(NumericUpDownBildrand.Value)
        ' Inverse of the mapping in Load: a shown value of 200 is stored as 55, and a shown 255 is
        ' stored as 0.
        kal(My.Settings.Index).Transparenz = Convert.ToSingle(255 - NumericUpDownTransparenz.Value)
        kal(My.Settings.Index).Breite = Convert.ToSingle(NumericUpDownKalenderBreite.Value)
        kal(My.Settings.Index).SchattenStärke = Convert.ToSingle(NumericUpDownKalenderSchattenstärke.Value)
        kal(My.Settings.Index).RahmenStärke = Convert.ToSingle(NumericUpDownKalenderRahmenstärke.Value)
        kal(My.Settings.Index).Höhe = Convert.ToSingle(NumericUpDownKalenderHöhe.Value)
        kal(My.Settings.Index).Spalten = Convert.ToSingle(NumericUpDownKalenderSpalten.Value)

        kal(My.Settings.Index).PaintWochentagOben = CheckBoxKalenderWochentagOben.Checked
        kal(My.Settings.Index).PaintMonat = CheckBoxKalenderMonatOBen.Checked
    End Sub

    ''' <summary>
    ''' Draws a sample word centred in the box with the font and colour of the element picked in
    ''' ComboBoxSchriftart. The index order 0 to 9 matches the Select Case blocks in
    ''' ButtonSchriftart_Click and ButtonSchriftfarbe_Click, so reordering the combo items means
    ''' changing all three together. With no selection, index -1, no case matches and nothing is
    ''' drawn.
    ''' </summary>
    Private Sub PictureBoxSchriftMuster_Paint1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxSchriftMuster.Paint
        ' Centring on both axes places the text in the middle of the rectangle passed to
        ' DrawString.
        Dim Ausrichtung As New StringFormat()
        Ausrichtung.Alignment = StringAlignment.Center
        Ausrichtung.LineAlignment = StringAlignment.Center

        ' High-quality smoothing is set per paint, since each Paint event supplies a fresh
        ' Graphics.
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        Select Case ComboBoxSchriftart.SelectedIndex
            Case 0
                ' Refresh invalidates the whole box, so after a Refresh the clip rectangle covers
                ' the full client area and the sample sits in its middle.
                e.Graphics.DrawString("Titel", kal(My.Settings.Index).FontTitel, New SolidBrush(kal(My.Settings.Index).FarbeTitel), e.ClipRectangle, Ausrichtung)
            Case 1
                e.Graphics.DrawString("Monat", kal(My.Settings.Index).FontMonat, New SolidBrush(kal(My.Settings.Index).FarbeMonat), e.ClipRectangle, Ausrichtung)
            Case 2
                e.Graphics.DrawString("Bild", kal(My.Settings.Index).FontBildUnterschrift, New SolidBrush(kal(My.Settings.Index).FarbeBildUnterschrift), e.ClipRectangle, Ausrichtung)
            Case 3
                ' Indices 3 and 4 share FontDatumZahl and differ only in colour: FarbeDatum for
                ' Monday to Saturday, FarbeDatumSo for Sunday.
                e.Graphics.DrawString("31", kal(My.Settings.Index).FontDatumZahl, New SolidBrush(kal(My.Settings.Index).FarbeDatum), e.ClipRectangle, Ausrichtung)
            Case 4
                e.Graphics.DrawString("31", kal(My.Settings.Index).FontDatumZahl, New SolidBrush(kal(My.Settings.Index).FarbeDatumSo), e.ClipRectangle, Ausrichtung)
            Case 5
                e.Graphics.DrawString("Mo", kal(My.Settings.Index).FontDatumWochentag, New SolidBrush(kal(My.Settings.Index).FarbeWochentag), e.ClipRectangle, Ausrichtung)
            Case 6
                e.Graphics.DrawString("Neujahr", kal(My.Settings.Index).FontFeiertag, New SolidBrush(kal(My.Settings.Index).FarbeFeiertag), e.ClipRectangle, Ausrichtung)
            Case 7
                e.Graphics.DrawString("Geburtstag", kal(My.Settings.Index).FontTermin, New SolidBrush(kal(My.Settings.Index).FarbeTermin), e.ClipRectangle, Ausrichtung)
            Case 8
                e.Graphics.DrawString("52", kal(My.Settings.Index).FontWochennummer, New SolidBrush(kal(My.Settings.Index).FarbeWochennummer), e.ClipRectangle, Ausrichtung)
            Case 9
                e.Graphics.DrawString("erstellt von ...", kal(My.Settings.Index).FontFußzeile, New SolidBrush(kal(My.Settings.Index).FarbeFußzeile), e.ClipRectangle, Ausrichtung)
        End Select
    End Sub

    ''' <summary>
    ''' Redraws the preview so it follows the newly selected element.
    ''' </summary>
    Private Sub ComboBoxSchriftart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSchriftart.SelectedIndexChanged
        PictureBoxSchriftMuster.Refresh()
    End Sub

    ''' <summary>
    ''' Opens FontDialog1 for the element picked in the combo box, preloaded with its current font.
    ''' The case numbers are the same as the preview's.
    ''' </summary>
    Private Sub ButtonSchriftart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchriftart.Click

        Select Case ComboBoxSchriftart.SelectedIndex
            Case 0          ' Kalendertitel
                FontDialog1.Font = kal(My.Settings.Index).FontTitel

                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontTitel = FontDialog1.Font

                End If

            Case 1      ' Monatsbezeichnung
                FontDialog1.Font = kal(My.Settings.Index).FontMonat

                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontMonat = FontDialog1.Font

                End If
            Case 2          ' Bildbeschreibung 
                FontDialog1.Font = kal(My.Settings.Index).FontBildUnterschrift
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontBildUnterschrift = FontDialog1.Font

                End If
            Case 3          ' Datumszahl von Montag bis Samstag
                FontDialog1.Font = kal(My.Settings.Index).FontDatumZahl
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontDatumZahl = FontDialog1.Font

                End If
            ' Same property as case 3, so choosing a Sunday font also changes the Monday to
            ' Saturday date font.
            Case 4          ' Datumszahl vom Sonntag
                FontDialog1.Font = kal(My.Settings.Index).FontDatumZahl
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontDatumZahl = FontDialog1.Font

                End If
            Case 5          ' Datumsbezeichnung
                FontDialog1.Font = kal(My.Settings.Index).FontDatumWochentag
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontDatumWochentag = FontDialog1.Font

                End If
            Case 6          ' Feiertag
                FontDialog1.Font = kal(My.Settings.Index).FontFeiertag
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontFeiertag = FontDialog1.Font

                End If
            Case 7          ' Termin
                FontDialog1.Font = kal(My.Settings.Index).FontTermin
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontTermin = FontDialog1.Font

                End If
            Case 8          ' Wochennummer
                FontDialog1.Font = kal(My.Settings.Index).FontWochennummer
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontWochennummer = FontDialog1.Font

                End If
            Case 9          ' Fußzeile
                FontDialog1.Font = kal(My.Settings.Index).FontFußzeile
                If FontDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FontFußzeile = FontDialog1.Font

                End If
        End Select
        ' Repaints the preview after the dialog. After Cancel this just redraws the unchanged
        ' sample.
        PictureBoxSchriftMuster.Refresh()
    End Sub

    ''' <summary>
    ''' Colour counterpart of ButtonSchriftart_Click with the same case numbering. Unlike the fonts,
    ''' cases 3 and 4 here write separate properties.
    ''' </summary>
    Private Sub ButtonSchriftfarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchriftfarbe.Click


        Select Case ComboBoxSchriftart.SelectedIndex
            Case 0          ' Kalendertitel
                ColorDialog1.Color = kal(My.Settings.Index).FarbeTitel

                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeTitel = ColorDialog1.Color

                End If
            Case 1          ' Monatsbezeichnung
                ColorDialog1.Color = kal(My.Settings.Index).FarbeMonat
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeMonat = ColorDialog1.Color

                End If
            Case 2          ' Bildbeschreibung
                ColorDialog1.Color = kal(My.Settings.Index).FarbeBildUnterschrift
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeBildUnterschrift = ColorDialog1.Color

                End If

            Case 3          ' Datumswert von Montag bis Samstag
                ColorDialog1.Color = kal(My.Settings.Index).FarbeDatum
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeDatum = ColorDialog1.Color

                End If
            Case 4          ' Datumswert Sonntag
                ColorDialog1.Color = kal(My.Settings.Index).FarbeDatumSo
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeDatumSo = ColorDialog1.Color

                End If
            Case 5          ' Datumsbezeichnung
                ColorDialog1.Color = kal(My.Settings.Index).FarbeWochentag
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeWochentag = ColorDialog1.Color

                End If
            Case 6          ' Feiertag
                ColorDialog1.Color = kal(My.Settings.Index).FarbeFeiertag
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeFeiertag = ColorDialog1.Color

                End If
            Case 7          ' Termin
                ColorDialog1.Color = kal(My.Settings.Index).FarbeTermin
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeTermin = ColorDialog1.Color

                End If
            Case 8          ' Wochennummer
                ColorDialog1.Color = kal(My.Settings.Index).FarbeWochennummer
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeWochennummer = ColorDialog1.Color

                End If
            Case 9          ' Fußzeile
                ColorDialog1.Color = kal(My.Settings.Index).FarbeFußzeile
                If ColorDialog1.ShowDialog() = DialogResult.OK Then

                    kal(My.Settings.Index).FarbeFußzeile = ColorDialog1.Color

                End If
        End Select
        ' Repaints so the sample shows the new colour right away.
        PictureBoxSchriftMuster.Refresh()
    End Sub

    ''' <summary>
    ''' Reading Value makes the NumericUpDown parse text the user typed but has not confirmed, so
    ''' once focus leaves the field, Value and the shown text agree. The LostFocus handlers below do
    ''' the same for their own controls.
    ''' </summary>
    Private Sub NumericUpDownBildRahmenStärke_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBildRahmenStärke.LostFocus
        NumericUpDownBildRahmenStärke.Value = NumericUpDownBildRahmenStärke.Value
    End Sub

    ''' <summary>
    ''' The Focused check limits write-back to changes made while the user is in the control, so
    ''' assignments from code, as in Load, leave the entry untouched. The Decimal value is stored as
    ''' Single.
    ''' </summary>
    Private Sub NumericUpDownBildRahmenStärke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBildRahmenStärke.ValueChanged
        If NumericUpDownBildRahmenStärke.Focused Then
            kal(My.Settings.Index).BildRahmenStärke = Convert.ToSingle(NumericUpDownBildRahmenStärke.Value)
        End If
    End Sub
    Private Sub NumericUpDownBildSchattenStärke_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBildSchattenStärke.LostFocus
        NumericUpDownBildSchattenStärke.Value = NumericUpDownBildSchattenStärke.Value
    End Sub

    ''' <summary>
    ''' Live write-back of the picture shadow strength, with the same focus rule.
    ''' </summary>
    Private Sub NumericUpDownBildSchattenStärke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBildSchattenStärke.ValueChanged
        If NumericUpDownBildSchattenStärke.Focused Then
            kal(My.Settings.Index).BildSchattenStärke = Convert.ToSingle(NumericUpDownBildSchattenStärke.Value)
        End If
    End Sub

    Private Sub NumericUpDownBildrand_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBildrand.LostFocus
        NumericUpDownBildrand.Value = NumericUpDownBildrand.Value
    End Sub

    ''' <summary>
    ''' Live write-back of the picture margin, with the same focus rule.
    ''' </summary>
    Private Sub NumericUpDownBildrand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBildrand.ValueChanged
        If NumericUpDownBildrand.Focused Then
            kal(My.Settings.Index).BildRand = Convert.ToSingle(NumericUpDownBildrand.Value)
        End If
    End Sub

    Private Sub NumericUpDownKalenderRahmenstärke_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownKalenderRahmenstärke.LostFocus
        NumericUpDownKalenderRahmenstärke.Value = NumericUpDownKalenderRahmenstärke.Value
    End Sub

    ''' <summary>
    ''' Live write-back of the calendar frame strength, with the same focus rule.
    ''' </summary>
    Private Sub NumericUpDownKalenderRahmenstärke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownKalenderRahmenstärke.ValueChanged
        If NumericUpDownKalenderRahmenstärke.Focused Then
            kal(My.Settings.Index).RahmenStärke = Convert.ToSingle(NumericUpDownKalenderRahmenstärke.Value)
        End If
    End Sub

    Private Sub NumericUpDownKalenderSchattenstärke_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownKalenderSchattenstärke.LostFocus
        NumericUpDownKalenderSchattenstärke.Value = NumericUpDownKalenderSchattenstärke.Value
    End Sub

    ''' <summary>
    ''' Live write-back of the calendar shadow strength, with the same focus rule.
    ''' </summary>
    Private Sub NumericUpDownKalenderSchattenstärke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownKalenderSchattenstärke.ValueChanged
        If NumericUpDownKalenderSchattenstärke.Focused Then
            kal(My.Settings.Index).SchattenStärke = Convert.ToSingle(NumericUpDownKalenderSchattenstärke.Value)
        End If
    End Sub

    Private Sub NumericUpDownTransparenz_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownTransparenz.LostFocus
        NumericUpDownTransparenz.Value = NumericUpDownTransparenz.Value
    End Sub

    ''' <summary>
    ''' Stores the inverse, as in übernehmen: shown 200 stores 55.
    ''' </summary>
    Private Sub NumericUpDownTransparenz_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownTransparenz.ValueChanged
        If NumericUpDownTransparenz.Focused Then
            kal(My.Settings.Index).Transparenz = Convert.ToSingle(255 - NumericUpDownTransparenz.Value)
        End If
    End Sub

    ''' <summary>
    ''' Stores the calendar frame colour and updates its swatch. On Cancel nothing changes.
    ''' </summary>
    Private Sub ButtonKalenderFarbeRahmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKalenderFarbeRahmen.Click

        ColorDialog1.Color = kal(My.Settings.Index).FarbeRahmen

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeRahmen = ColorDialog1.Color
            ButtonKalenderFarbeRahmen.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the calendar shadow colour.
    ''' </summary>
    Private Sub ButtonKalenderFarbeSchatten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKalenderFarbeSchatten.Click

        ColorDialog1.Color = kal(My.Settings.Index).FarbeSchatten

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeSchatten = ColorDialog1.Color
            ButtonKalenderFarbeSchatten.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the second box colour.
    ''' </summary>
    Private Sub ButtonKalenderFarbeBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKalenderFarbeBox2.Click

        ColorDialog1.Color = kal(My.Settings.Index).FarbeBox2

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeBox2 = ColorDialog1.Color
            ButtonKalenderFarbeBox2.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the first box colour.
    ''' </summary>
    Private Sub ButtonKalenderFarbeBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKalenderFarbeBox1.Click

        ColorDialog1.Color = kal(My.Settings.Index).FarbeBox1

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeBox1 = ColorDialog1.Color
            ButtonKalenderFarbeBox1.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the Sunday box colour.
    ''' </summary>
    Private Sub ButtonKalenderFarbeBoxSo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKalenderFarbeBoxSo.Click

        ColorDialog1.Color = kal(My.Settings.Index).FarbeBoxSonntag

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeBoxSonntag = ColorDialog1.Color
            ButtonKalenderFarbeBoxSo.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the appointment box colour.
    ''' </summary>
    Private Sub ButtonKalenderFarbeBoxTermin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKalenderFarbeBoxTermin.Click

        ColorDialog1.Color = kal(My.Settings.Index).FarbeBoxTermin

        If ColorDialog1.ShowDialog() = DialogResult.OK Then

            kal(My.Settings.Index).FarbeBoxTermin = ColorDialog1.Color
            ButtonKalenderFarbeBoxTermin.BackColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub ButtonZurücksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Asks for Yes or No confirmation first; on No the handler does nothing.
        If MessageBox.Show("Wollen Sie alle Änderungen dieses Kalenders wirklich auf die Standardwerte zurücksetzen?", "Zurücksetzen", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Dim inifile As New IO.FileStream(My.Application.Info.DirectoryPath & "\kalender.ini", IO.FileMode.Open, IO.FileAccess.Read)
            Dim speicher As New IO.BinaryReader(inifile)

            inifile.Close()
        End If
    End Sub

    Private Sub TabPage5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage5.Click

    End Sub

    ''' <summary>
    ''' Width writes back live like the other numeric fields, under the same focus rule, but has no
    ''' LostFocus handler.
    ''' </summary>
    Private Sub NumericUpDownKalenderBreite_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownKalenderBreite.ValueChanged
        If NumericUpDownKalenderBreite.Focused Then
            kal(My.Settings.Index).Breite = Convert.ToSingle(NumericUpDownKalenderBreite.Value)
        End If
    End Sub


    ''' <summary>
    ''' Height follows the same rule as width.
    ''' </summary>
    Private Sub NumericUpDownKalenderHöhe_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownKalenderHöhe.ValueChanged
        If NumericUpDownKalenderHöhe.Focused Then
            kal(My.Settings.Index).Höhe = Convert.ToSingle(NumericUpDownKalenderHöhe.Value)
        End If
    End Sub

    Private Sub PictureBoxSchriftMuster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxSchriftMuster.Click

    End Sub


    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub
End Class
