Imports System.Windows.Forms

''' <summary>
''' Does the calling program's part: Esempio.exe FILE.db dati|xml
''' </summary>
Module Programma

    Sub Main(ByVal argomenti() As String)
        If argomenti.Length <> 2 Then
            Console.Error.WriteLine("Uso: Esempio.exe FILE.db dati|xml")
            Environment.Exit(2)
        End If

        Dim fattura As New cFtaElettronica.cFattXelettr
        fattura.ConnessioneDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & argomenti(0)
        If argomenti(1) = "dati" Then
            fattura.ApriFormDati()
            ' The form is not modal: run until it is closed.
            Application.Run(Application.OpenForms(0))
        Else
            fattura.CreaXml()
        End If
    End Sub

End Module
