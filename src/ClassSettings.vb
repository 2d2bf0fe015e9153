''' <summary>
''' Stores the invoice number and the key of the activation in the user's application data
''' folder. load hands both to prg.Lizenz; only a key that passes it makes prg.vollversion True.
''' </summary>
Public Class ClassSettings
    ''' <summary>
    ''' The product code that prg.Lizenz takes with the invoice number; this edition has none.
    ''' </summary>
    Public Const Code As String = ""
    Public Rechnungsnummer As String = ""
    Public Key As String = ""

    Private Function Datei() As String
        Return System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "lizenz.dat")
    End Function

    Sub load()
        If System.IO.File.Exists(Datei()) Then
            Dim br As New IO.BinaryReader(New IO.FileStream(Datei(), IO.FileMode.Open, IO.FileAccess.Read))
            Rechnungsnummer = br.ReadString
            Key = br.ReadString
            br.Close()
        End If
        prg.vollversion = prg.Lizenz(Rechnungsnummer, Key, Code)
    End Sub

    Sub save()
        Dim bw As New IO.BinaryWriter(New IO.FileStream(Datei(), IO.FileMode.Create, IO.FileAccess.Write))
        bw.Write(Rechnungsnummer)
        bw.Write(Key)
        bw.Close()
    End Sub
End Class
