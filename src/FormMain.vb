''' <summary>
''' Main window: the preview of the chosen month in PictureBox1 and the controls for the calendar
''' data. Every change that alters the page ends in prg.refresh.
''' </summary>
Public Class FormMain

    ' The handlers of the controls stay quiet until the Load handler has filled them.
    Private geladen As Boolean

    ''' <summary>
    ''' Maps the combo box position to a month number: index 0 (January) gives 1 and index 11 gives
    ''' 12. The Load handler selects index 0 before any other use, so callers always get 1 to 12.
    ''' </summary>
    Function Monat() As Integer
        Return ComboBoxMonat.SelectedIndex + 1
    End Function

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' init runs before anything else because the lines below read prg, My.Settings and the
        ' ClassKalender data that init resets.
        ModuleInit.init()
        ' The factors are pixels per millimetre of the preview's graphics: at 96 dpi each axis
        ' gets 96 / 25.4 ≈ 3.78.
        Dim g As Graphics = PictureBox1.CreateGraphics
        prg.mmX = g.DpiX / 25.4
        prg.mmY = g.DpiY / 25.4
        g.Dispose()

        ' Each of these assignments fires its control's changed handler. Those handlers return at
        ' once because geladen is still False, so nothing is written back into My.Settings or
        ' ClassKalender and nothing is redrawn half-filled.
        ComboBoxMonat.SelectedIndex = 0
        ' The stored layout index also picks the entry of kal that printing and prg.paint use.
        ComboBoxLayout.SelectedIndex = My.Settings.Index
        NumericUpDownJahr.Value = My.Settings.Jahr
        TextBoxTitel.Text = ClassKalender.Titel
        TextBoxFußzeile.Text = ClassKalender.Fußzeile
        ' Filling the caption and appointment boxes here, while geladen is False, keeps their
        ' TextChanged handlers from storing the text again.
        MonatAnzeigen()
        ' prg.vollversion is set by ClassSettings.load through prg.Lizenz, so only an accepted
        ' stored key reaches freischalten.
        If prg.vollversion Then prg.freischalten()
        geladen = True
        ' The tests show that GetUpdate returns whether the server answered and that it shows
        ' ButtonUpdate on success.
        prg.GetUpdate()
        ' First full drawing, after geladen is True, so the Paint handler no longer skips.
        prg.refresh()
    End Sub

    ''' <summary>
    ''' Shows the caption and the appointment of the chosen month and day.
    ''' </summary>
    Sub MonatAnzeigen()
        TextBoxBildTitel.Text = ClassKalender.BildTitel(Monat)
        TextBoxTermin.Text = ClassKalender.termin(Monat, NumericUpDownTag.Value)
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If Not geladen Then Exit Sub
        ' The flag tells prg.paint that it draws for the screen and not for a printer page.
        prg.drucken = False
        ' libgdiplus turns a partial clip wrongly when paint sets PageUnit Millimeter, so the page
        ' is drawn whole.
        e.Graphics.ResetClip()
        ' Draws the month chosen in ComboBoxMonat.
        prg.paint(e.Graphics, Monat)
    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize
        ' The guard matters because Resize can fire while the form is still being built.
        If geladen Then prg.refresh()
    End Sub

    Private Sub ComboBoxMonat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMonat.SelectedIndexChanged
        If Not geladen Then Exit Sub
        ' Writing the two boxes fires their TextChanged handlers, which store the same text back
        ' for the new month and refresh, before the refresh below runs.
        MonatAnzeigen()
        prg.refresh()
    End Sub

    Private Sub ComboBoxLayout_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLayout.SelectedIndexChanged
        If Not geladen Then Exit Sub
        ' My.Settings.Index is the place that PrintPage and paint read the layout from, so the
        ' combo box itself is not read there.
        My.Settings.Index = ComboBoxLayout.SelectedIndex
        prg.refresh()
    End Sub

    Private Sub NumericUpDownJahr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownJahr.ValueChanged
        If Not geladen Then Exit Sub
        ' The year lives only in My.Settings; prg.Load later writes it back into this control.
        My.Settings.Jahr = NumericUpDownJahr.Value
        prg.refresh()
    End Sub

    Private Sub TextBoxTitel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTitel.TextChanged
        If Not geladen Then Exit Sub
        ClassKalender.Titel = TextBoxTitel.Text
        prg.refresh()
    End Sub

    Private Sub TextBoxFußzeile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFußzeile.TextChanged
        If Not geladen Then Exit Sub
        ClassKalender.Fußzeile = TextBoxFußzeile.Text
        prg.refresh()
    End Sub

    Private Sub ButtonBild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBild.Click
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            ' No geladen guard is needed because this runs only on a user click after loading.
            ClassKalender.BildFile(Monat) = OpenFileDialog2.FileName
            prg.refresh()
        End If
    End Sub

    Private Sub TextBoxBildTitel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxBildTitel.TextChanged
        If Not geladen Then Exit Sub
        ClassKalender.BildTitel(Monat) = TextBoxBildTitel.Text
        prg.refresh()
    End Sub

    Private Sub NumericUpDownTag_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownTag.ValueChanged
        ' Changing the day only loads that day's text. The TextBoxTermin handler then stores it
        ' again and redraws.
        If geladen Then TextBoxTermin.Text = ClassKalender.termin(Monat, NumericUpDownTag.Value)
    End Sub

    Private Sub TextBoxTermin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTermin.TextChanged
        If Not geladen Then Exit Sub
        ' Appointments are keyed by the shown month and the day in NumericUpDownTag; a day of the
        ' month with no text gives an empty box.
        ClassKalender.termin(Monat, NumericUpDownTag.Value) = TextBoxTermin.Text
        prg.refresh()
    End Sub

    Private Sub ButtonTerminFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminFarbe.Click
        ' The dialog opens on the day's current colour. A day without a set colour has alpha 0.
        ColorDialog1.Color = ClassKalender.terminFarbeHintergrund(Monat, NumericUpDownTag.Value)
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ClassKalender.terminFarbeHintergrund(Monat, NumericUpDownTag.Value) = ColorDialog1.Color
            prg.refresh()
        End If
    End Sub

    ''' <summary>
    ''' Öffnen: prg.Load fills the calendar data and the title and footer boxes; the other
    ''' controls follow here.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' False loads the whole file. True, as the tests use it, reads only the layouts.
            ' prg.Load itself fills TextBoxTitel and TextBoxFußzeile.
            prg.Load(OpenFileDialog1.FileName, False)
            ' Quiet while the year and the month boxes take the loaded values, so the handlers
            ' neither store them back nor redraw half-updated.
            geladen = False
            NumericUpDownJahr.Value = My.Settings.Jahr
            MonatAnzeigen()
            geladen = True
            prg.refresh()
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            prg.Save(SaveFileDialog1.FileName)
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' StandardPrintController prints without the status dialog that PrintDocument shows by
            ' default.
            PrintDocument1.PrintController = New Printing.StandardPrintController
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The preview always renders every month. The range is reset here because a print dialog
        ' may have left CurrentPage set.
        prg.vorschau = True
        PrintDocument1.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
        PrintDocument1.PrintController = New Printing.StandardPrintController
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Each print job and each preview pass starts the page counter again at 0, because
        ' PrintPage uses it as the month.
        prg.DruckenSeiten = 0
    End Sub

    ''' <summary>
    ''' One page per month, up to the Seitenanzahl of the layout; with the current page chosen in
    ''' the print dialog only the shown month.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        prg.drucken = True
        ' The counter is 1-based and doubles as the month: the first page draws January.
        prg.DruckenSeiten += 1
        ' Without the reset, a transform left on the Graphics by the previous page would shift the
        ' next one when a controller hands every page the same Graphics.
        e.Graphics.ResetTransform()
        If PrintDocument1.PrinterSettings.PrintRange = Printing.PrintRange.CurrentPage Then
            prg.paint(e.Graphics, Monat)
            e.HasMorePages = False
        Else
            prg.paint(e.Graphics, prg.DruckenSeiten)
            ' With Seitenanzahl 12, page 12 gives 12 < 12 = False and the job ends after December.
            e.HasMorePages = prg.DruckenSeiten < kal(My.Settings.Index).Seitenanzahl
        End If
    End Sub

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Both flags are cleared so the next screen Paint draws as preview again.
        prg.drucken = False
        prg.vorschau = False
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Using f As New FormEinstellungen
            f.ShowDialog()
        End Using
        ' The settings dialog can change layouts and My.Settings, so the page is redrawn however
        ' it closed.
        prg.refresh()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Using f As New FormInfo
            f.ShowDialog()
        End Using
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        Try
            ' On success UpdatePfad is the download address found by GetUpdate. If it cannot be
            ' opened, the message box shows the address and the available version instead.
            System.Diagnostics.Process.Start(My.Settings.UpdatePfad)
        Catch ex As Exception
            MessageBox.Show(My.Settings.UpdatePfad, "Update " & My.Settings.UpdateVorhanden)
        End Try
    End Sub

    ''' <summary>
    ''' Freischalten: only a key that prg.Lizenz accepts is stored and unlocks the program.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The stored invoice number is offered as the default. InputBox returns "" on Cancel,
        ' which ends the unlocking.
        Dim reNr As String = InputBox("Rechnungsnummer:", "Freischaltung", setting.Rechnungsnummer)
        If reNr = "" Then Exit Sub
        Dim key As String = InputBox("Freischaltschlüssel:", "Freischaltung")
        Dim gültig As Boolean = False
        Try
            gültig = prg.Lizenz(reNr, key, ClassSettings.Code)
        Catch ex As Exception
            ' prg.Lizenz builds its MACTripleDES key from the invoice number; a number that does
            ' not give a key of a valid size throws and counts as refused.
        End Try
        If gültig Then
            ' Only an accepted pair is stored. vollversion is set directly because load is not run
            ' again.
            setting.Rechnungsnummer = reNr
            setting.Key = key
            setting.save()
            prg.vollversion = True
            prg.freischalten()
            MessageBox.Show("Vielen Dank! Das Programm ist freigeschaltet.", "Freischaltung")
        Else
            MessageBox.Show("Die Rechnungsnummer oder der Schlüssel ist ungültig.", "Freischaltung")
        End If
    End Sub

    Private Sub FormMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Persists the year, layout index and other settings changed through the handlers and the
        ' settings dialog.
        My.Settings.Save()
    End Sub
End Class
