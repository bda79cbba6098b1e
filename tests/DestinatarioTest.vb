''' <summary>
''' The first step of CreaXml: frmDestinatario, and the search through cRicerca and frmRicerca.
''' </summary>
Public Class DestinatarioTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes the test class instance after each test, so ChiudiTutto runs once at the end
    ''' of every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ChiudiTutto()
    End Sub

    ''' <summary>
    ''' A step that acts on the recipient dialog once it is on top.
    ''' </summary>
    Private Shared Function SuDestinatario(ByVal azione As Action(Of frmDestinatario)) As Func(Of Form, Boolean)
        ' Returns False without acting when the form on top is of another type, so this step never
        ' touches frmRicerca or a message box.
        Return Function(f)
                   If Not TypeOf f Is frmDestinatario Then Return False
                   azione(CType(f, frmDestinatario))
                   Return True
               End Function
    End Function

    ''' <summary>
    ''' Reads the boxes in the order CaselleDestinatario gives. The tests compare the result with
    ''' Rossi and with a DestinatarioFt row read by select *, so that order must follow the table's
    ''' column order.
    ''' </summary>
    Private Shared Function Destinatario(ByVal frm As frmDestinatario) As String()
        Return CaselleDestinatario(frm).Select(Function(c) c.Text).ToArray
    End Function

    ''' <summary>
    ''' One DestinatarioFt row in column order. DueDestinatari inserts the same values, and the
    ''' tests read them back both from the dialog and from the table.
    ''' </summary>
    Private Shared ReadOnly Rossi As String() = {"ABC1234", "C001", "IT", "09876543210", "", "ROSSI SPA", "", "", "", "", "VIA VERDI", "3", "20100", "MILANO", "MI", "IT"}

    Private Shared Sub DueDestinatari(ByVal connessione As String)
        ' Two rows with different codes, names and cities, so the text "rossi" appears in only the
        ' first one.
        Esegui(connessione, "insert into DestinatarioFt values ('ABC1234','C001','IT','09876543210','','ROSSI SPA','','','','','VIA VERDI','3','20100','MILANO','MI','IT')",
               "insert into DestinatarioFt values ('XYZ9876','C002','IT','11122233344','','BIANCHI SRL','','','','','VIA NERI','5','10100','TORINO','TO','IT')")
    End Sub

    <Fact>
    Public Sub GeneraXmlSalvaIlNuovoDestinatarioEAvanzaIProgressivi()
        Dim connessione As String = NuovoDb()
        ' Azienda writes the company data that CreaXml needs before it opens the recipient dialog
        ' (see the last test of this class).
        Azienda(connessione)
        Dim mostrati As String() = Nothing
        Dim generali As List(Of String()) = Nothing
        Messaggi.Clear()
        Using New Risposte(SuDestinatario(Sub(frm)
                                              ' Captured before the test fills anything, these are
                                              ' the values the dialog shows itself: transmitter
                                              ' id, phone, send progressive "42", and the same 42
                                              ' padded to five digits as "00042".
                                              mostrati = {frm.txtIdFiscaleTrx.Text, frm.txtTelTrasmittente.Text, frm.txtProgInvio.Text, frm.txtProgressivoUnivoco.Text}
                                              CompilaDestinatario(frm, Rossi)
                                              frm.cmdSalva.PerformClick()
                                              ' Read inside the step, right after the save,
                                              ' because once CreaXml finishes the recipient
                                              ' columns of Generali are emptied again (the XML
                                              ' tests read them back as empty).
                                              generali = Leggi(connessione, "select dt_CodiceDestinatario, cc_da_fi_IdCodice, cc_da_a_Denominazione, cc_sede_Comune, dt_ProgressivoInvio, ProgressivoUnivocoFile from Generali")
                                          End Sub), AddressOf Messaggio)
            CreaXml(connessione)
        End Using
        Assert.Equal({"01234567890", "0612345", "42", "00042"}, mostrati)
        Assert.Equal({"ABC1234", "09876543210", "ROSSI SPA", "MILANO", "42", "00042"}, generali.Single)
        ' The new recipient ends up as exactly one DestinatarioFt row equal to the sixteen values
        ' typed.
        Assert.Equal(Rossi, Leggi(connessione, "select * from DestinatarioFt").Single)
        Assert.Equal({"Fattura XML creata."}, Messaggi)
    End Sub

    ''' <summary>
    ''' A step that clicks OK, or Annulla, in the search list once it is on top.
    ''' </summary>
    Private Shared Function Scegli(ByVal conferma As Boolean) As Func(Of Form, Boolean)
        Return Function(f)
                   If Not TypeOf f Is frmRicerca Then Return False
                   Dim lista As frmRicerca = CType(f, frmRicerca)
                   ' True presses OK, which hands the selected row back to the caller; False
                   ' presses Annulla, which the no-choice test shows leaves the caller's boxes
                   ' unchanged.
                   Premi(lista, If(conferma, lista.OK_Button, lista.Cancel_Button))
                   Return True
               End Function
    End Function

    <Fact>
    Public Sub LaRicercaPerDenominazioneRiempieIlDestinatarioEGeneraXmlLoAggiorna()
        Dim connessione As String = NuovoDb()
        Azienda(connessione)
        DueDestinatari(connessione)
        Dim trovato As String() = Nothing
        ' The steps follow the order the dialogs appear in: the search menu opens frmRicerca,
        ' "rossi" is typed, OK takes the match, then the recipient dialog returns filled and is
        ' saved with a changed house number.
        Using New Risposte(SuDestinatario(Sub(frm) Premi(frm, frm.mnuRicercaDenominazione)),
                           Digita("rossi"),
                           Scegli(True),
                           SuDestinatario(Sub(frm)
                                              trovato = Destinatario(frm)
                                              frm.txtSedeCivicoDest.Text = "3/A"
                                              frm.cmdSalva.PerformClick()
                                          End Sub),
                           AddressOf Messaggio)
            CreaXml(connessione)
        End Using
        Assert.Equal(Rossi, trovato)
        Dim salvati = Leggi(connessione, "select CodDestinatario, NumeroCivico from DestinatarioFt order by CodDestinatario")
        ' The code that was found keeps one row, now with "3/A", and the other row keeps "5": the
        ' save updated the existing row instead of adding another.
        Assert.Equal({({"ABC1234", "3/A"}), ({"XYZ9876", "5"})}, salvati)
    End Sub

    <Fact>
    Public Sub LaRicercaMostraAncheColonneNumericheEDate()
        Dim connessione As String = NuovoDb()
        ' A numeric id, a date and a text column, so that the test sees each column type turned
        ' into a string.
        Esegui(connessione, "insert into Testata (id, dg_dgd_Data, dg_dgd_Numero) values (7, '2026-12-01', 'A1')")
        Dim ricerca As New cRicerca With {.ConnessioneDb = connessione, .strSQL = "select id, dg_dgd_Data, dg_dgd_Numero from Testata"}
        Dim valori As String() = Nothing
        ' ValoreGenerato carries the chosen row's values as strings, captured here for the
        ' assertion.
        AddHandler ricerca.ValoreGenerato, Sub(v) valori = v
        Using New Risposte(Scegli(True))
            ricerca.Avvia()
        End Using
        ' The number 7 becomes "7", and the date "2026-12-01" is shown as day/month/year,
        ' "01/12/2026".
        Assert.Equal({"7", "01/12/2026", "A1"}, valori)
    End Sub

    <Fact>
    Public Sub LaRicercaSenzaSceltaLasciaIlDestinatarioComEra()
        Dim connessione As String = NuovoDb()
        Azienda(connessione)
        DueDestinatari(connessione)
        Dim prima As String() = Nothing
        Dim dopo As New List(Of String())
        Dim avviso As String = Nothing
        Using New Risposte(SuDestinatario(Sub(frm)
                                              ' Typed before the search, so the test can see that
                                              ' neither Annulla nor an empty result overwrites it.
                                              frm.txtCodDestinatario.Text = "NUOVO01"
                                              prima = Destinatario(frm)
                                              Premi(frm, frm.mnuRicercaPerCodice)
                                          End Sub),
                           Digita("C00"),
                           Scegli(False),
                           SuDestinatario(Sub(frm)
                                              dopo.Add(Destinatario(frm))
                                              Premi(frm, frm.mnuRicercaPerCognome)
                                          End Sub),
                           Digita("nessuno"),
                           Function(f)
                               If Not TypeOf f Is frmRicerca Then Return False
                               Dim lista As frmRicerca = CType(f, frmRicerca)
                               ' When nothing matches, the list is hidden and lblMessaggio carries
                               ' the warning. If the list were visible, avviso would be "" and the
                               ' last assertion would fail.
                               avviso = If(lista.Lista.Visible, "", lista.lblMessaggio.Text)
                               Premi(lista, lista.OK_Button)
                               Return True
                           End Function,
                           SuDestinatario(Sub(frm)
                                              dopo.Add(Destinatario(frm))
                                              Premi(frm, frm.cmdEsci)
                                          End Sub),
                           AddressOf Messaggio, AddressOf Messaggio)
            CreaXml(connessione)
        End Using
        ' Both later states equal the state before the searches, so neither the cancelled search
        ' nor the empty one changed a box.
        Assert.Equal({prima, prima}, dopo)
        Assert.Equal("Non ci sono record nella tabella", avviso)
    End Sub

    <Fact>
    Public Sub ControlloDatiFermaIlSalvataggioAOgniDatoMancante()
        Dim connessione As String = NuovoDb()
        Dim cartella As String = Azienda(connessione)
        Dim abilitato As New List(Of Boolean)
        Dim fuoco As New List(Of String)
        ' Builds a step that records which box has focus when the dialog returns, fills one field
        ' and saves again. The recorded name shows where the previous message sent the user.
        Dim Completa = Function(campo As Func(Of frmDestinatario, TextBox), valore As String)
                           Return SuDestinatario(Sub(frm)
                                                     fuoco.Add(frm.ActiveControl.Name)
                                                     campo(frm).Text = valore
                                                     Premi(frm, frm.cmdSalva)
                                                 End Sub)
                       End Function
        Messaggi.Clear()
        Using New Risposte(SuDestinatario(Sub(frm)
                                              ' cmdSalva is disabled while the recipient code is
                                              ' empty and enabled once it is typed, the first two
                                              ' values of abilitato.
                                              abilitato.Add(frm.cmdSalva.Enabled)
                                              frm.txtCodDestinatario.Text = "ABC1234"
                                              abilitato.Add(frm.cmdSalva.Enabled)
                                              Premi(frm, frm.cmdSalva)
                                          End Sub),
                           AddressOf Messaggio,
                           Completa(Function(frm) frm.txtCodFiscDest, "RSSMRA80A01H501U"),
                           AddressOf Messaggio,
                           Completa(Function(frm) frm.txtNomeDest, "MARIO"),
                           AddressOf Messaggio,
                           Completa(Function(frm) frm.txtSedeIndirizzoDest, "VIA VERDI"),
                           AddressOf Messaggio,
                           SuDestinatario(Sub(frm)
                                              fuoco.Add(frm.ActiveControl.Name)
                                              ' Clearing the code disables cmdSalva again, the
                                              ' third value of abilitato, before leaving with
                                              ' cmdEsci.
                                              frm.txtCodDestinatario.Text = ""
                                              abilitato.Add(frm.cmdSalva.Enabled)
                                              Premi(frm, frm.cmdEsci)
                                          End Sub),
                           AddressOf Messaggio, AddressOf Messaggio)
            CreaXml(connessione)
        End Using
        Assert.Equal({False, True, False}, abilitato)
        ' One message per missing field, in the order the checks run, then the two messages that
        ' follow leaving with cmdEsci.
        Assert.Equal({"Partita iva o codice fiscale destinatario mancante",
                      "Inserire la Denominazione o il nome e cognome del destinatario mancante",
                      "Indirizzo destinatario mancante", "Comune destinatario mancante",
                      "Procedura interrotta dall'utente.", "Errore durante la procedura di creazione della fattura XML."}, Messaggi)
        ' After each message the focus is on the box of the missing field. The first is
        ' txtIdFiscDest, even though the test then satisfies that check through the fiscal code
        ' box.
        Assert.Equal({"txtIdFiscDest", "txtDenominazioneDest", "txtSedeIndirizzoDest", "txtSedeComuneDest"}, fuoco)
        ' A stopped save writes nothing: no recipient row, and no file in the company folder.
        Assert.Empty(Leggi(connessione, "select * from DestinatarioFt"))
        Assert.Empty(IO.Directory.GetFiles(cartella))
    End Sub

    <Fact>
    Public Sub SenzaDatiAziendaCreaXmlAvverteENonScrive()
        Dim connessione As String = NuovoDb()
        Messaggi.Clear()
        ' Without Azienda there are no company data, so CreaXml warns and then reports the error,
        ' without opening the recipient dialog.
        Using New Risposte(AddressOf Messaggio, AddressOf Messaggio)
            CreaXml(connessione)
        End Using
        Assert.Equal({"Prima di procedere con la creazione della fattura XML, bisogna inserire i dati generali dell'azienda.",
                      "Errore durante la procedura di creazione della fattura XML."}, Messaggi)
    End Sub

End Class
