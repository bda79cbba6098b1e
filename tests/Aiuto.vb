Imports System.IO
Imports System.Reflection

''' <summary>
''' What the tests share: a new database made from src/Fatture.sql, SQL run and read through the
''' library's own cOdbcDB, and the answers to the modal dialogs.
''' </summary>
Friend Module Aiuto

    Friend ReadOnly Messaggi As New List(Of String)

    ''' <summary>
    ''' Makes a new database from the schema and returns the Jet connection string on it.
    ''' </summary>
    Friend Function NuovoDb() As String
        Dim nome As String = Path.Combine(Path.GetTempPath(), "cfta_" & Guid.NewGuid().ToString("N") & ".db")
        File.WriteAllBytes(nome, New Byte() {})
        Dim connessione As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & nome
        Dim schema As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Fatture.sql"))
        Esegui(connessione, schema.Split(";"c).Where(Function(s) s.Trim.Length > 0).ToArray)
        Return connessione
    End Function

    ''' <summary>
    ''' Saves the company data through frmDatiTesta, as its user would, with the send number 41, the
    ''' file number 00041 and a new folder for the XML files, and returns that folder.
    ''' </summary>
    Friend Function Azienda(ByVal connessione As String) As String
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "cfta_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim frm As frmDatiTesta = ApriDatiAzienda(connessione)
        frm.txtIdFiscaleTrx.Text = "01234567890"
        frm.txtProgInvio.Text = "41"
        frm.txtTelTrasmittente.Text = "0612345"
        frm.txtEmailTrasmittente.Text = "sdi@acme.it"
        frm.txtIdFiscCedente.Text = "01234567890"
        frm.txtDenominazioneCedente.Text = "ACME SRL"
        frm.txtDataAlboCede.Text = "01/01/2020"
        frm.txtSedeIndirizzoCede.Text = "VIA ROMA"
        frm.txtSedeCapCede.Text = "00100"
        frm.txtSedeComuneCede.Text = "ROMA"
        frm.txtProgressivoUnivoco.Text = "00041"
        frm.txtCartellaFile.Text = cartella
        Using New Risposte(AddressOf Messaggio)
            frm.cmdSalva.PerformClick()
        End Using
        frm.Close()
        Return cartella
    End Function

    ''' <summary>
    ''' Opens the company-data form as the calling program does, and returns it.
    ''' </summary>
    Friend Function ApriDatiAzienda(ByVal connessione As String) As frmDatiTesta
        Dim fattura As New cFattXelettr With {.ConnessioneDB = connessione}
        fattura.ApriFormDati()
        Return Application.OpenForms.OfType(Of frmDatiTesta).Single
    End Function

    Friend Sub CreaXml(ByVal connessione As String)
        Dim fattura As New cFattXelettr With {.ConnessioneDB = connessione}
        fattura.CreaXml()
    End Sub

    Friend Sub Esegui(ByVal connessione As String, ByVal ParamArray sql() As String)
        Dim db As New cOdbcDB With {.Connessione_DB = connessione}
        db.ExecuteSQLNonQuery(sql)
    End Sub

    Friend Function Leggi(ByVal connessione As String, ByVal sql As String) As List(Of String())
        Dim db As New cOdbcDB With {.Connessione_DB = connessione, .stringaSQL = sql}
        Return db.ElencoDati().Cast(Of String()).ToList
    End Function

    ''' <summary>
    ''' Closes what a test left open, so that the next one starts with no form.
    ''' </summary>
    Friend Sub ChiudiTutto()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Every control of the form, nested ones included.
    ''' </summary>
    Friend Function Controlli(ByVal padre As Control) As IEnumerable(Of Control)
        Return padre.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controlli(c)))
    End Function

    ''' <summary>
    ''' A step of Risposte that closes the message box on top and keeps its text in Messaggi.
    ''' </summary>
    Friend Function Messaggio(ByVal f As Form) As Boolean
        Dim testo As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If testo Is Nothing Then Return False
        Messaggi.Add(CStr(testo.GetValue(f)))
        f.Close()
        Return True
    End Function

    ''' <summary>
    ''' The sixteen recipient boxes of frmDestinatario, in the column order of DestinatarioFt.
    ''' </summary>
    Friend Function CaselleDestinatario(ByVal frm As frmDestinatario) As TextBox()
        Return {frm.txtCodDestinatario, frm.txtCodInterno, frm.txtIdPaeseDest, frm.txtIdFiscDest, frm.txtCodFiscDest,
                frm.txtDenominazioneDest, frm.txtNomeDest, frm.txtCognomeDest, frm.txtTitoloDest, frm.txtCodEORIDest,
                frm.txtSedeIndirizzoDest, frm.txtSedeCivicoDest, frm.txtSedeCapDest, frm.txtSedeComuneDest,
                frm.txtSedeProvDest, frm.txtSedeNazioneDest}
    End Function

    Friend Sub CompilaDestinatario(ByVal frm As frmDestinatario, ByVal valori() As String)
        Dim caselle As TextBox() = CaselleDestinatario(frm)
        For i As Integer = 0 To caselle.Length - 1
            caselle(i).Text = valori(i)
        Next
    End Sub

    ''' <summary>
    ''' Clicks once the current tick has returned, since the click may open a modal dialog of its own.
    ''' </summary>
    Friend Sub Premi(ByVal frm As Form, ByVal pulsante As Object)
        frm.BeginInvoke(New Action(Sub() pulsante.PerformClick()))
    End Sub

    ''' <summary>
    ''' A step of Risposte that types into the InputBox on top and confirms it.
    ''' </summary>
    Friend Function Digita(ByVal testo As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim casella = Controlli(f).OfType(Of TextBox).FirstOrDefault
                   If casella Is Nothing OrElse Not f.Controls.OfType(Of Button).Any(Function(b) b.Text = "Cancel") Then Return False
                   casella.Text = testo
                   f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                   Return True
               End Function
    End Function

End Module

''' <summary>
''' Answers the modal dialogs from a Windows Forms timer, which ticks inside their loops: each tick
''' hands the newest visible form to the next step, and a step that returns True is done. Past
''' its time it closes every form, so that a test that waits for a dialog fails instead of hanging.
''' </summary>
Friend Class Risposte
    Implements IDisposable

    Private WithEvents Orologio As New Timer With {.Interval = 100}
    Private ReadOnly Passi As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly Scadenza As DateTime = DateTime.Now.AddSeconds(30)

    Friend Sub New(ByVal ParamArray passi() As Func(Of Form, Boolean))
        For Each passo In passi
            Me.Passi.Enqueue(passo)
        Next
        Orologio.Start()
    End Sub

    Private Sub Orologio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Orologio.Tick
        Dim aperte = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList
        If DateTime.Now > Scadenza Then aperte.ForEach(Sub(f) f.Close())
        If Passi.Count = 0 OrElse aperte.Count = 0 Then Exit Sub
        If Passi.Peek()(aperte.Last) Then Passi.Dequeue()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Orologio.Dispose()
    End Sub
End Class
