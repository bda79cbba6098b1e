Imports System.IO
Imports System.Xml.Linq

''' <summary>
''' The file that CreaXml writes from the staging tables, once the recipient is saved.
''' </summary>
Public Class FatturaXmlTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes the test class instance after each test, so ChiudiTutto runs once at the end
    ''' of every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ChiudiTutto()
    End Sub

    ''' <summary>
    ''' Runs CreaXml as its user would, saving the recipient with the VAT code and the fiscal code
    ''' given, and reads back the newest file of the folder.
    ''' </summary>
    Private Shared Function Genera(ByVal connessione As String, ByVal cartella As String, ByVal idCodice As String, ByVal codiceFiscale As String) As XDocument
        ' The step fills the recipient with idCodice at index 3 and codiceFiscale at index 4 of
        ' the array, then saves. The second handler takes the final message.
        Using New Risposte(Function(f)
                               Dim frm = TryCast(f, frmDestinatario)
                               If frm Is Nothing Then Return False
                               CompilaDestinatario(frm, {"ABC1234", "", "IT", idCodice, codiceFiscale, "ROSSI SPA", "", "", "", "", "VIA VERDI", "3", "20100", "MILANO", "MI", "IT"})
                               frm.cmdSalva.PerformClick()
                               Return True
                           End Function, AddressOf Messaggio)
            CreaXml(connessione)
        End Using
        ' The last file by name is taken as the one just written. In the loop test every run adds
        ' one more file to the same folder.
        Dim nome As String = Directory.GetFiles(cartella).OrderBy(Function(n) n).Last
        Return XDocument.Load(nome)
    End Function

    Private Shared Function Nomi(ByVal elemento As XElement) As String()
        ' Gives the local names of the direct children in document order, so assertions check both
        ' which elements were written and in what order.
        Return elemento.Elements().Select(Function(e) e.Name.LocalName).ToArray
    End Function

    <Fact>
    Public Sub DueFattureConRigheScontiPagamentiEOrdine()
        Dim connessione As String = NuovoDb()
        Dim cartella As String = Azienda(connessione)
        Esegui(connessione,
            "insert into Testata (id, dg_dgd_TipoDocumento, dg_dgd_Divisa, dg_dgd_Data, dg_dgd_Numero, dg_dgd_ImportoTotaleDocumento, dg_dgd_Causale) values (1, 'TD01', 'EUR', '2026-12-01', '1', 122, 'VENDITA')",
            "insert into Testata (id, dg_dgd_TipoDocumento, dg_dgd_Divisa, dg_dgd_Data, dg_dgd_Numero, dg_dgd_dr_TipoRitenuta, dg_dgd_dr_ImportoRitenuta, dg_dgd_dr_AliquotaRitenuta, dg_dgd_dr_CausalePagamento, dg_dgd_ImportoTotaleDocumento) values (2, 'TD06', 'EUR', '2026-12-02', '2', 'RT01', 10, 20, 'A', 51)",
            "insert into Movimenti (id, idFattura, dbs_dl_NumeroLinea, dbs_dl_Descrizione, dbs_dl_Quantita, dbs_dl_PrezzoUnitario, dbs_dl_PrezzoTotale, dbs_dl_AliquotaIVA) values (1, 1, 1, 'VITI', 10, 5, 45, 22)",
            "insert into Movimenti (id, idFattura, dbs_dl_NumeroLinea, dbs_dl_Descrizione, dbs_dl_Quantita, dbs_dl_PrezzoUnitario, dbs_dl_PrezzoTotale, dbs_dl_AliquotaIVA) values (2, 1, 2, 'DADI', 1, 55, 55, 22)",
            "insert into Movimenti (id, idFattura, dbs_dl_NumeroLinea, dbs_dl_Descrizione, dbs_dl_PrezzoUnitario, dbs_dl_PrezzoTotale, dbs_dl_AliquotaIVA) values (3, 2, 1, 'CONSULENZA', 50, 50, 22)",
            "insert into ScontoMaggiorazioneRiga (tipo, Percentuale, Importo, idLinea) values ('SC', 10, 5, 1)",
            "insert into AltriDatiGestionali (tipoDato, RiferimentoTesto, RiferimentoNumerico, idLinea) values ('LOTTO', 'L42', 7.5, 1)",
            "insert into DatiRiepilogo (AliquotaIVA, ImponibileImporto, Imposta, EsigibilitaIVA, idFattura) values (22, 100, 22, 'I', 1)",
            "insert into DatiRiepilogo (AliquotaIVA, ImponibileImporto, Imposta, idFattura) values (22, 50, 11, 2)",
            "insert into DatiPagamento (CondizioniPagamento, ModalitaPagamento, DataScadenzaPagamento, ImportoPagamento, idFatt) values ('TP01', 'MP05', '2026-12-31', 40, 1)",
            "insert into DatiPagamento (CondizioniPagamento, ModalitaPagamento, DataScadenzaPagamento, ImportoPagamento, idFatt) values ('TP01', 'MP05', '2027-01-31', 40, 1)",
            "insert into DatiPagamento (CondizioniPagamento, ModalitaPagamento, DataScadenzaPagamento, ImportoPagamento, IBAN, idFatt) values ('TP02', 'MP05', '2026-12-15', 42, 'IT60X0542811101000000123456', 1)",
            "insert into DatiOrdineAcquisto (RiferimentoNumeroLinea, idDocumento, Data, CodiceCIG, idOrdine) values (1, 'ORD-7', '2026-11-20', 'Z123', 1)",
            "insert into DatiOrdineAcquisto (RiferimentoNumeroLinea, idDocumento, Data, CodiceCIG, idOrdine) values (2, 'ORD-7', '2026-11-20', 'Z123', 1)",
            "insert into DatiOrdineAcquisto (RiferimentoNumeroLinea, idDocumento, idOrdine) values (2, 'ORD-8', 1)",
            "insert into DatiOrdineAcquisto (RiferimentoNumeroLinea, idDocumento, idOrdine) values (0, 'ORD-9', 2)")

        Dim xml As XDocument = Genera(connessione, cartella, "09876543210", "")

        ' A single file, named from the transmitter country and code and the five-digit
        ' progressive: "IT" + "01234567890" + "_" + "00042".
        Assert.Equal({"IT01234567890_00042.xml"}, Directory.GetFiles(cartella).Select(Function(n) Path.GetFileName(n)))
        Assert.Equal("xml-stylesheet", xml.Nodes.OfType(Of XProcessingInstruction).Single.Target)
        Dim radice As XElement = xml.Root
        Assert.Equal("{http://www.fatturapa.gov.it/sdi/fatturapa/v1.0}FatturaElettronica", radice.Name.ToString)
        Assert.Equal({"FatturaElettronicaHeader", "FatturaElettronicaBody", "FatturaElettronicaBody"}, Nomi(radice))
        Assert.Equal("ROSSI SPA", radice.Element("FatturaElettronicaHeader").Element("CessionarioCommittente").Element("DatiAnagrafici").Element("Anagrafica").Element("Denominazione").Value)

        Dim prima As XElement = radice.Elements("FatturaElettronicaBody")(0)
        Assert.Equal({"DatiGenerali", "DatiBeniServizi", "DatiPagamento", "DatiPagamento"}, Nomi(prima))
        Dim documento As XElement = prima.Element("DatiGenerali").Element("DatiGeneraliDocumento")
        ' Amounts are written with a decimal point and two decimals: 122 becomes "122.00".
        Assert.Equal({"TD01", "EUR", "2026-12-01", "1", "122.00", "VENDITA"}, documento.Elements.Select(Function(e) e.Value))
        Dim ordini = prima.Element("DatiGenerali").Elements("DatiOrdineAcquisto").ToList
        Assert.Equal({"ORD-7", "ORD-8"}, ordini.Select(Function(o) o.Element("IdDocumento").Value))
        Assert.Equal({"1", "2", "ORD-7", "2026-11-20", "Z123"}, ordini(0).Elements.Select(Function(e) e.Value))
        Assert.Equal({"RiferimentoNumeroLinea", "RiferimentoNumeroLinea", "IdDocumento", "Data", "CodiceCIG"}, Nomi(ordini(0)))
        Assert.Equal({"2", "ORD-8"}, ordini(1).Elements.Select(Function(e) e.Value))
        Dim riga As XElement = prima.Element("DatiBeniServizi").Elements("DettaglioLinee")(0)
        Assert.Equal({"NumeroLinea", "Descrizione", "Quantita", "PrezzoUnitario", "ScontoMaggiorazione", "PrezzoTotale", "AliquotaIVA", "AltriDatiGestionali"}, Nomi(riga))
        ' An element's Value joins its children's text. The discount row 'SC', 10, 5 reads
        ' "SC10.005.00", and the row 'LOTTO', 'L42', 7.5 reads "LOTTOL427.500". Quantity has two
        ' decimals; unit and total price have five.
        Assert.Equal({"1", "VITI", "10.00", "5.00000", "SC10.005.00", "45.00000", "22.00", "LOTTOL427.500"}, riga.Elements.Select(Function(e) e.Value))
        Assert.Equal({"DettaglioLinee", "DettaglioLinee", "DatiRiepilogo"}, Nomi(prima.Element("DatiBeniServizi")))
        Assert.Equal({"22.00", "100.00", "22.00", "I"}, prima.Element("DatiBeniServizi").Element("DatiRiepilogo").Elements.Select(Function(e) e.Value))
        Dim pagamenti = prima.Elements("DatiPagamento").ToList
        ' The two TP01 payment rows share one DatiPagamento with two DettaglioPagamento, the
        ' second being the 2027-01-31 instalment of 40. The TP02 row gets its own block, ending
        ' with its IBAN.
        Assert.Equal({"CondizioniPagamento", "DettaglioPagamento", "DettaglioPagamento"}, Nomi(pagamenti(0)))
        Assert.Equal({"MP05", "2027-01-31", "40.00"}, pagamenti(0).Elements("DettaglioPagamento")(1).Elements.Select(Function(e) e.Value))
        Assert.Equal({"TP02", "MP052026-12-1542.00IT60X0542811101000000123456"}, pagamenti(1).Elements.Select(Function(e) e.Value))

        Dim seconda As XElement = radice.Elements("FatturaElettronicaBody")(1)
        ' The withholding amount and rate both get two decimals: 10 and 20 become "10.00" and
        ' "20.00".
        Assert.Equal({"RT01", "10.00", "20.00", "A"}, seconda.Element("DatiGenerali").Element("DatiGeneraliDocumento").Element("DatiRitenuta").Elements.Select(Function(e) e.Value))
        ' This line was inserted without a quantity, so it has no Quantita element.
        Assert.Equal({"1", "CONSULENZA", "50.00000", "50.00000", "22.00"}, seconda.Element("DatiBeniServizi").Element("DettaglioLinee").Elements.Select(Function(e) e.Value))
        ' ORD-9 has RiferimentoNumeroLinea 0, and its element holds only IdDocumento, so its whole
        ' Value is "ORD-9".
        Assert.Equal({"ORD-9"}, seconda.Element("DatiGenerali").Elements("DatiOrdineAcquisto").Select(Function(e) e.Value))

        ' Messaggi is not cleared in this test, so only the last message is checked.
        Assert.Equal({"Fattura XML creata."}, Messaggi.Skip(Messaggi.Count - 1))
        ' After the file is written, the staging tables are empty.
        Assert.Empty(Leggi(connessione, "select * from Testata"))
        Assert.Empty(Leggi(connessione, "select * from DatiOrdineAcquisto"))
        ' The recipient columns of Generali are emptied again, while the progressives stay "42"
        ' and "00042".
        Assert.Equal({"", "", "42", "00042"}, Leggi(connessione, "select dt_CodiceDestinatario, cc_da_a_Denominazione, dt_ProgressivoInvio, ProgressivoUnivocoFile from Generali").Single)
    End Sub

    <Fact>
    Public Sub NumeroVirgolaScriveIlPuntoDecimaleSenzaSeparatoriDelleMigliaia()
        ' The input has a comma decimal and the output a point, padded or rounded to the decimals
        ' asked for: "1234567,8906" to three decimals rounds to "1234567.891", with no thousands
        ' separators.
        Assert.Equal("1234.50", NumeroVirgola("1234,5", 2))
        Assert.Equal("3.00000", NumeroVirgola("3", 5))
        Assert.Equal("1234567.891", NumeroVirgola("1234567,8906", 3))
        Assert.Equal("-0.50", NumeroVirgola("-0,5", 2))
    End Sub

    <Fact>
    Public Sub ElencoDatiOldLeggeOgniTipoDiColonnaEMostraGliErrori()
        Dim connessione As String = NuovoDb()
        Esegui(connessione, "insert into Testata (id, dg_dgd_Numero) values (7, 'A1')")
        Dim db As New cOdbcDB With {.Connessione_DB = connessione, .stringaSQL = "select id, dg_dgd_Numero from Testata"}
        Dim letti As String()
        Messaggi.Clear()
        Using New Risposte(AddressOf Messaggio)
            ' Returns the row's values as strings, id 7 becoming "7".
            letti = db.ElencoDatiOld()
            db.stringaSQL = "select * from Manca"
            ' A query on a table that does not exist yields one message instead of an exception,
            ' which is what the count below checks.
            db.ElencoDatiOld()
        End Using
        Assert.Equal({"7", "A1"}, letti)
        Assert.Equal(1, Messaggi.Count)
    End Sub

    <Fact>
    Public Sub SenzaTestataSoloIntestazioneConIdFiscaleOCodiceFiscaleDelCessionario()
        Dim connessione As String = NuovoDb()
        Dim cartella As String = Azienda(connessione)
        ' Each case holds the VAT code, the fiscal code and the expected children of
        ' DatiAnagrafici. A fiscal code equal to the VAT code is written as CodiceFiscale alone;
        ' two different codes give both elements; an empty VAT code leaves only CodiceFiscale.
        For Each caso In {({"09876543210", "", "IdFiscaleIVA Anagrafica"}),
                          ({"09876543210", "09876543210", "CodiceFiscale Anagrafica"}),
                          ({"09876543210", "RSSMRA80A01H501U", "IdFiscaleIVA CodiceFiscale Anagrafica"}),
                          ({"", "RSSMRA80A01H501U", "CodiceFiscale Anagrafica"})}
            Dim radice As XElement = Genera(connessione, cartella, caso(0), caso(1)).Root
            ' With no Testata rows the file holds only the header.
            Assert.Equal({"FatturaElettronicaHeader"}, Nomi(radice))
            Dim anagrafici As XElement = radice.Element("FatturaElettronicaHeader").Element("CessionarioCommittente").Element("DatiAnagrafici")
            Assert.Equal(caso(2), String.Join(" ", Nomi(anagrafici)))
        Next
        ' Each run writes its own file into the same folder, four in all.
        Assert.Equal(4, Directory.GetFiles(cartella).Length)
    End Sub

    <Fact>
    Public Sub IBlocchiFacoltativiSenzaDatiNonSiScrivono()
        Dim connessione As String = NuovoDb()
        Dim cartella As String = Azienda(connessione)
        Esegui(connessione,
            "insert into Testata (id, dg_dgd_TipoDocumento, dg_dgd_Divisa, dg_dgd_Data, dg_dgd_Numero) values (1, 'TD01', 'EUR', '2026-12-01', '1')",
            "insert into Movimenti (id, idFattura, dbs_dl_NumeroLinea, dbs_dl_Descrizione, dbs_dl_PrezzoUnitario, dbs_dl_PrezzoTotale, dbs_dl_AliquotaIVA) values (1, 1, 1, 'VITI', 5, 5, 22)",
            "insert into DatiRiepilogo (AliquotaIVA, ImponibileImporto, Imposta, idFattura) values (22, 5, 1.1, 1)")

        Dim radice As XElement = Genera(connessione, cartella, "09876543210", "").Root

        Dim intestazione As XElement = radice.Element("FatturaElettronicaHeader")
        Assert.Equal({"DatiTrasmissione", "CedentePrestatore", "CessionarioCommittente"}, Nomi(intestazione))
        ' With no optional company data, CedentePrestatore has only DatiAnagrafici and Sede.
        Assert.Equal({"DatiAnagrafici", "Sede"}, Nomi(intestazione.Element("CedentePrestatore")))
        Dim corpo As XElement = radice.Element("FatturaElettronicaBody")
        Assert.Equal({"DatiGenerali", "DatiBeniServizi"}, Nomi(corpo))
        Assert.Equal({"DatiGeneraliDocumento"}, Nomi(corpo.Element("DatiGenerali")))
        Assert.Equal({"TipoDocumento", "Divisa", "Data", "Numero"}, Nomi(corpo.Element("DatiGenerali").Element("DatiGeneraliDocumento")))
        ' No quantity was inserted for this line, so Quantita is missing from the list.
        Assert.Equal({"NumeroLinea", "Descrizione", "PrezzoUnitario", "PrezzoTotale", "AliquotaIVA"}, Nomi(corpo.Element("DatiBeniServizi").Element("DettaglioLinee")))
        ' EsigibilitaIVA was not given, so the summary stops at Imposta.
        Assert.Equal({"AliquotaIVA", "ImponibileImporto", "Imposta"}, Nomi(corpo.Element("DatiBeniServizi").Element("DatiRiepilogo")))
    End Sub

End Class
