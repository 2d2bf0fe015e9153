''' <summary>
''' Fills an about dialog on load with the product name, the stored program version, a multi-line
''' author block and, if set, a register number; the button only closes the dialog.
''' </summary>
Public Class FormInfo

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub FormInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LabelProgramm.Text = My.Application.Info.ProductName
        LabelVersion.Text = My.Settings.Programmversion
        LabelAutor.Text = "Musterfirma" & vbCrLf
        LabelAutor.Text = LabelAutor.Text & "Max Mustermann" & vbCrLf
        LabelAutor.Text = LabelAutor.Text & "Musterstraße 1" & vbCrLf
        LabelAutor.Text = LabelAutor.Text & "D-12345 Musterstadt" & vbCrLf
        LabelAutor.Text = LabelAutor.Text & "info@musterfirma.example" & vbCrLf
        LabelAutor.Text = LabelAutor.Text & "www.musterfirma.example" & vbCrLf

        ' When Rechnungsnummer is empty, LabelRegister keeps the text it was given in the
        ' designer.
        If setting.Rechnungsnummer <> "" Then
            LabelRegister.Text = setting.Rechnungsnummer
        End If
    End Sub
End Class
