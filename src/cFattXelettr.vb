''' <summary>
''' Builds an electronic invoice XML file from database tables read through cOdbcDB: one header from
''' the first Generali row and one FatturaElettronicaBody for each Testata row. CreaXml drives the
''' run. The recipient dialog must succeed, then RicavaNomeFT yields the file name and sets the
''' output folder, IntestazioneFt writes the header, CorpoFattura writes the bodies, and ResettaDB
''' clears the source data once the file is closed. Every read goes through the shared StringaSQL
''' property and XmlEsiti, so each section method sets StringaSQL right before it reads. The id of
''' the invoice in progress sits in strIdFt, which is set per Testata row and spliced into the WHERE
''' clause of every per-invoice query. Elements left open across methods are counted in a ByRef
''' counter, which ChiudiTag uses to close whatever remains.
''' </summary>
Public Class cFattXelettr
    ''' <summary>
    ''' Id of the Testata row being written, taken from its first column in CorpoFattura. The
    ''' per-invoice queries concatenate it unquoted into their WHERE clauses, so those queries work
    ''' when it reads as a number. It keeps the last invoice's id after the loop ends.
    ''' </summary>
    Private strIdFt As String = String.Empty

    Private Enum DatiGenerali
        Ok = 1
        Vuoto = 2
        MancaDestinatario = 3
    End Enum

    ''' <summary>
    ''' Output folder behind PercFileXML. RicavaNomeFT overwrites it from the Generali row on every
    ''' run.
    ''' </summary>
    Private _strPercFileXML As String
    ''' <summary>
    ''' SQL text for the next XmlEsiti call, behind StringaSQL. Every reading method overwrites it,
    ''' so it only holds the query of whichever method ran last.
    ''' </summary>
    Private _strSql As String
    ''' <summary>
    ''' Connection string handed to both forms and to every cOdbcDB instance created in this class.
    ''' </summary>
    Private _ConnessioneDB As String

    ''' <summary>
    ''' Opens frmDatiTesta with the connection string and returns at once, because Show is modeless.
    ''' Nothing here waits for the form or reads a result from it.
    ''' </summary>
    Public Sub ApriFormDati()
        Dim frmDati As New frmDatiTesta

        frmDati.ConnessioneDB = ConnessioneDB
        frmDati.Show()

    End Sub

    ''' <summary>
    ''' Shows frmDestinatario modally with the connection string, so the call blocks until the form
    ''' closes, then returns the form's blnRisultato. CreaXml stops with an error message when this
    ''' is False, before any file is created.
    ''' </summary>
    Private Function ApriFormDestinatario() As Boolean

        Dim frmCCommittente As New frmDestinatario

        frmCCommittente.ConnessioneDati = ConnessioneDB
        frmCCommittente.ShowDialog()

        Return frmCCommittente.blnRisultato


    End Function

    ''' <summary>
    ''' Entry point for producing the file. The dialog runs first. RicavaNomeFT must run before
    ''' PercFileXML is read, because it sets that folder. ResettaDB runs only after the writer has
    ''' been closed, so an exception anywhere while writing propagates out and leaves the tables
    ''' unchanged.
    ''' </summary>
    Public Sub CreaXml()
        Dim intNodi As Integer = 0
        Dim strFileName As String = String.Empty

        If Not ApriFormDestinatario() Then
            MessageBox.Show("Errore durante la procedura di creazione della fattura XML.", "Creazione fattura XML", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' Empty when Generali has no rows or its first row has only one column. In both cases the
        ' run ends here and no file is created.
        strFileName = RicavaNomeFT()
        If strFileName.Length = 0 Then
            MessageBox.Show("Mancano dei dati essenziali per la creazione della fattura la procedura si conclude.", "Creazione fattura XML", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The path is the folder, a backslash, then the name. With folder F and name N the writer
        ' opens F\N.
        strFileName = PercFileXML & "\" & strFileName

        ' The XmlTextWriter creates the file, replacing any file with the same name. With
        ' Encoding.UTF8 the declaration written by WriteStartDocument names utf-8. Indented output
        ' uses two spaces per nesting level.
        Using Scrittore As New Xml.XmlTextWriter(strFileName, System.Text.Encoding.UTF8)

            With Scrittore
                .Formatting = Xml.Formatting.Indented
                .Indentation = 2
                .IndentChar = " "c
                .WriteStartDocument()
                ' Builds the pseudo-attribute text type="text/xsl" href="fatturapa_v1.0.xsl" with
                ' literal quote characters. It is written before the root element so the
                ' stylesheet instruction lands in the prolog.
                Dim strCorpoCod As String = "type=" & ControlChars.Quote & "text/xsl" & ControlChars.Quote & " href=" & _
                                                      ControlChars.Quote & "fatturapa_v1.0.xsl" & ControlChars.Quote
                .WriteProcessingInstruction("xml-stylesheet", strCorpoCod)
                ' IntestazioneFt returns False only when Generali has no rows, which it detects
                ' before writing anything. intNodi is therefore still 0 here and ChiudiTag closes
                ' nothing. The file is left with just the declaration and the stylesheet
                ' instruction, and no message is shown.
                If Not IntestazioneFt(Scrittore, intNodi) Then
                    ChiudiTag(Scrittore, intNodi)
                    .Close()
                    Exit Sub
                End If
                ' The Boolean returned by CorpoFattura is not checked. With Testata empty the file
                ' still gets the full header, the root is closed, and ResettaDB runs.
                CorpoFattura(Scrittore, intNodi)
                Debug.Print(intNodi)
                ' Closes the root before ending the document. ResettaDB runs only after the file
                ' is complete and closed.
                ChiudiTag(Scrittore, intNodi)
                .WriteEndDocument()
                .Close()
                ' Reached only on the success path, after Close has flushed the file to disk.
                ResettaDB()
                MessageBox.Show("Fattura XML creata.", "Creazione Fattura XML", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Closes exactly intNum open elements, then resets the caller's counter to zero through ByRef.
    ''' Every element left open across method boundaries must be counted up when opened and down
    ''' when closed. Closing one more element than is open makes WriteEndElement throw. Example:
    ''' after a successful header intNodi is 1 (the root); after two invoices it is still 1, because
    ''' each invoice adds 3 in DatiGeneraliFT and takes 3 away.
    ''' </summary>
    Private Sub ChiudiTag(ByRef Scrivi As Xml.XmlTextWriter, ByRef intNum As Integer)


        For intIndice As Integer = 0 To intNum - 1
            Scrivi.WriteEndElement()
        Next

        ' Resetting through ByRef makes a second ChiudiTag call on the same variable close
        ' nothing.
        intNum = 0

    End Sub

    ''' <summary>
    ''' Runs whatever StringaSQL holds at that moment through a new cOdbcDB on ConnessioneDB and
    ''' returns ElencoDati. Callers cast each item to String() and index the columns by position, so
    ''' the column order of each table or select list is part of the contract. With SELECT *, a
    ''' change to a table's columns shifts every index its caller uses.
    ''' </summary>
    Private Function XmlEsiti() As ArrayList
        Dim connessione As New cOdbcDB
        Dim risultato As ArrayList

        Debug.Print(StringaSQL)
        With connessione
            .Connessione_DB = ConnessioneDB
            .stringaSQL = StringaSQL
            risultato = .ElencoDati
        End With
        connessione = Nothing
        Return risultato
    End Function


    ''' <summary>
    ''' Writes the root element and the whole FatturaElettronicaHeader from the first Generali row,
    ''' vT, whose columns map to fields by fixed position: IdTrasmittente comes from 1 and 2, and
    ''' SoggettoEmittente from 72. Only section-level elements are counted in intNodi; nested ones
    ''' open and close inside the same block. On a True return only the root remains open. Returns
    ''' False without writing anything when Generali is empty.
    ''' </summary>
    Private Function IntestazioneFt(ByRef Scrittore As Xml.XmlTextWriter, ByRef intNodi As Integer) As Boolean

        Dim risultato As ArrayList
        Dim vT() As String
        Dim dataConv As DateTime
        Dim blnRitorno As Boolean = False

        ' Only the first returned row is used; any further Generali rows are ignored.
        StringaSQL = "select * from Generali"

        risultato = XmlEsiti()
        If risultato.Count > 0 Then
            vT = CType(risultato.Item(0), String())
            blnRitorno = True
        Else
            Return blnRitorno
        End If

        'Apro i dati generali
        With Scrittore
            'Dati generali e Dati trasmissione
            .WriteStartElement("p", "FatturaElettronica", "http://www.fatturapa.gov.it/sdi/fatturapa/v1.0")
            .WriteAttributeString("versione", "1.0")
            .WriteAttributeString("xmlns", "ds", Nothing, "http://www.w3.org/2000/09/xmldsig#")
            .WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")

            ' Each increment follows the start of the element it counts. Trace from 0: root gives
            ' 1, FatturaElettronicaHeader 2, DatiTrasmissione 3, IdTrasmittente 4. Closing
            ' IdTrasmittente and then DatiTrasmissione brings it back to 2. Each party section
            ' then adds 1 and removes 1.
            intNodi += 1
            .WriteStartElement("FatturaElettronicaHeader")

            intNodi += 1
            .WriteStartElement("DatiTrasmissione")
            intNodi += 1
            .WriteStartElement("IdTrasmittente")
            intNodi += 1
            .WriteStartElement("IdPaese")
            .WriteString(vT(1))
            .WriteEndElement()
            .WriteStartElement("IdCodice")
            .WriteString(vT(2))
            .WriteEndElement()
            .WriteEndElement()
            intNodi -= 1

            .WriteStartElement("ProgressivoInvio")
            .WriteString(vT(3))
            .WriteEndElement()

            .WriteStartElement("FormatoTrasmissione")
            .WriteString(vT(4))
            .WriteEndElement()

            .WriteStartElement("CodiceDestinatario")
            .WriteString(vT(5))
            .WriteEndElement()

            ' ContattiTrasmittente needs both phone (6) and email (7). If either is empty, neither
            ' is written, even when the other has text.
            If vT(6).Length > 0 And vT(7).Length > 0 Then
                .WriteStartElement("ContattiTrasmittente")
                .WriteStartElement("Telefono")
                .WriteString(vT(6))
                .WriteEndElement()
                .WriteStartElement("Email")
                .WriteString(vT(7))
                .WriteEndElement()
                .WriteEndElement()
            End If

            .WriteEndElement()
            intNodi -= 1

            ' Inside CedentePrestatore, DatiAnagrafici opens next and stays open through the Albo
            ' fields and RegimeFiscale, closing just before Sede. Only CedentePrestatore itself is
            ' counted.
            .WriteStartElement("CedentePrestatore")
            intNodi += 1
            .WriteStartElement("DatiAnagrafici")
            .WriteStartElement("IdFiscaleIVA")
            .WriteStartElement("IdPaese")
            .WriteString(vT(8))
            .WriteEndElement()
            .WriteStartElement("IdCodice")
            .WriteString(vT(9))
            .WriteEndElement()
            .WriteEndElement()

            If vT(10).Length > 0 Then
                .WriteStartElement("CodiceFiscale")
                .WriteString(vT(10))
                .WriteEndElement()
            End If

            ' Anagrafica takes Denominazione when column 11 has text. Otherwise it takes Nome and
            ' Cognome from 12 and 13, which are written even when empty. Titolo and CodEORI are
            ' optional in both cases.
            .WriteStartElement("Anagrafica")
            If vT(11).Length > 0 Then
                .WriteStartElement("Denominazione")
                .WriteString(vT(11))
                .WriteEndElement()
            Else
                .WriteStartElement("Nome")
                .WriteString(vT(12))
                .WriteEndElement()
                .WriteStartElement("Cognome")
                .WriteString(vT(13))
                .WriteEndElement()
            End If
            If vT(14).Length > 0 Then
                .WriteStartElement("Titolo")
                .WriteString(vT(14))
                .WriteEndElement()
            End If
            If vT(15).Length > 0 Then
                .WriteStartElement("CodEORI")
                .WriteString(vT(15))
                .WriteEndElement()
            End If
            .WriteEndElement()

            If vT(16).Length > 0 Then
                .WriteStartElement("AlboProfessionale")
                .WriteString(vT(16))
                .WriteEndElement()
            End If

            If vT(17).Length > 0 Then
                .WriteStartElement("ProvinciaAlbo")
                .WriteString(vT(17))
                .WriteEndElement()
            End If

            ' DataIscrizioneAlbo is considered only when NumeroIscrizioneAlbo (18) is present. A
            ' date in 19 without a number is dropped.
            If vT(18).Length > 0 Then
                .WriteStartElement("NumeroIscrizioneAlbo")
                .WriteString(vT(18))
                .WriteEndElement()
                If vT(19).Length > 0 Then
                    .WriteStartElement("DataIscrizioneAlbo")
                    ' CDate parses the stored text with the current culture, and the output is
                    ' always a four-digit year, two-digit month and two-digit day joined by
                    ' dashes. Text that CDate cannot parse throws out of CreaXml, leaving a partly
                    ' written file.
                    dataConv = CDate(vT(19))
                    .WriteString(dataConv.ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If
            End If

            .WriteStartElement("RegimeFiscale")
            .WriteString(vT(20))
            .WriteEndElement()

            ' Closes DatiAnagrafici of CedentePrestatore. Sede and the optional sections that
            ' follow are its siblings.
            .WriteEndElement()


            ' In Sede, Indirizzo, CAP, Comune and Nazione are always written. NumeroCivico and
            ' Provincia are written only when non-empty.
            .WriteStartElement("Sede")
            .WriteStartElement("Indirizzo")
            .WriteString(vT(21))
            .WriteEndElement()
            If vT(22).Length > 0 Then
                .WriteStartElement("NumeroCivico")
                .WriteString(vT(22))
                .WriteEndElement()
            End If
            .WriteStartElement("CAP")
            .WriteString(vT(23))
            .WriteEndElement()
            .WriteStartElement("Comune")
            .WriteString(vT(24))
            .WriteEndElement()
            If vT(25).Length > 0 Then
                .WriteStartElement("Provincia")
                .WriteString(vT(25))
                .WriteEndElement()
            End If
            .WriteStartElement("Nazione")
            .WriteString(vT(26))
            .WriteEndElement()
            .WriteEndElement()

            ' StabileOrganizzazione depends on its Indirizzo (27). Columns 28 to 32 are read only
            ' in that case, with the same optional rules as Sede.
            If vT(27).Length > 0 Then
                .WriteStartElement("StabileOrganizzazione")
                .WriteStartElement("Indirizzo")
                .WriteString(vT(27))
                .WriteEndElement()
                If vT(28).Length > 0 Then
                    .WriteStartElement("NumeroCivico")
                    .WriteString(vT(28))
                    .WriteEndElement()
                End If
                .WriteStartElement("CAP")
                .WriteString(vT(29))
                .WriteEndElement()
                .WriteStartElement("Comune")
                .WriteString(vT(30))
                .WriteEndElement()
                If vT(31).Length > 0 Then
                    .WriteStartElement("Provincia")
                    .WriteString(vT(31))
                    .WriteEndElement()
                End If
                .WriteStartElement("Nazione")
                .WriteString(vT(32))
                .WriteEndElement()
                .WriteEndElement()
            End If

            ' IscrizioneREA depends on NumeroREA (34), although Ufficio (33) is written first
            ' inside it. Whenever the block is written, column 35 passes through CDbl, so it must
            ' hold numeric text. CapitaleSociale appears only for values above 0.
            If vT(34).Length > 0 Then
                .WriteStartElement("IscrizioneREA")
                .WriteStartElement("Ufficio")
                .WriteString(vT(33))
                .WriteEndElement()
                .WriteStartElement("NumeroREA")
                .WriteString(vT(34))
                .WriteEndElement()
                If CDbl(vT(35)) > 0 Then
                    .WriteStartElement("CapitaleSociale")
                    .WriteString(NumeroVirgola(vT(35), 2))
                    .WriteEndElement()
                End If
                ' SocioUnico is written only for a value of exactly two characters; any other
                ' length, empty included, omits it. StatoLiquidazione is always written inside the
                ' block.
                If vT(36).Length = 2 Then
                    .WriteStartElement("SocioUnico")
                    .WriteString(vT(36))
                    .WriteEndElement()
                End If
                .WriteStartElement("StatoLiquidazione")
                .WriteString(vT(37))
                .WriteEndElement()
                .WriteEndElement()

            End If

            ' Contatti opens when any one of phone, fax or email has text. Inside it, each of the
            ' three is written only if it is non-empty.
            If vT(38).Length > 0 Or vT(39).Length > 0 Or vT(40).Length > 0 Then
                .WriteStartElement("Contatti")
                If vT(38).Length > 0 Then
                    .WriteStartElement("Telefono")
                    .WriteString(vT(38))
                    .WriteEndElement()
                End If
                If vT(39).Length > 0 Then
                    .WriteStartElement("Fax")
                    .WriteString(vT(39))
                    .WriteEndElement()
                End If
                If vT(40).Length > 0 Then
                    .WriteStartElement("Email")
                    .WriteString(vT(40))
                    .WriteEndElement()
                End If
                .WriteEndElement()
            End If

            If vT(41).Length > 0 Then
                .WriteStartElement("RiferimentoAmministrazione")
                .WriteString(vT(41))
                .WriteEndElement()
            End If

            .WriteEndElement()  'Fine CedentePrestatore
            intNodi -= 1

            ' RappresentanteFiscale exists only when its IdCodice (43) has text. IdPaese is then
            ' taken from 42 without any check.
            If vT(43).Length > 0 Then
                .WriteStartElement("RappresentanteFiscale")
                intNodi += 1
                .WriteStartElement("DatiAnagrafici")
                .WriteStartElement("IdFiscaleIVA")
                .WriteStartElement("IdPaese")
                .WriteString(vT(42))
                .WriteEndElement()
                .WriteStartElement("IdCodice")
                .WriteString(vT(43))
                .WriteEndElement()
                .WriteEndElement()

                If vT(44).Length > 0 Then
                    .WriteStartElement("CodiceFiscale")
                    .WriteString(vT(44))
                    .WriteEndElement()
                End If

                .WriteStartElement("Anagrafica")

                If vT(45).Length > 0 Then
                    .WriteStartElement("Denominazione")
                    .WriteString(vT(45))
                    .WriteEndElement()
                Else
                    .WriteStartElement("Nome")
                    .WriteString(vT(46))
                    .WriteEndElement()
                    .WriteStartElement("Cognome")
                    .WriteString(vT(47))
                    .WriteEndElement()
                End If

                If vT(48).Length > 0 Then
                    .WriteStartElement("Titolo")
                    .WriteString(vT(48))
                    .WriteEndElement()

                End If

                If vT(49).Length > 0 Then
                    .WriteStartElement("CodEORI")
                    .WriteString(vT(49))
                    .WriteEndElement()
                End If
                ' These three calls close Anagrafica, DatiAnagrafici and RappresentanteFiscale, in
                ' that order, after which the counter drops back to 2.
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndElement()
                intNodi -= 1
            End If

            'Cessionario/committente
            .WriteStartElement("CessionarioCommittente")
            ' CessionarioCommittente is counted like the other parties. Unlike
            ' RappresentanteFiscale and the third party, it is written on every run, from columns
            ' 50 to 63.
            intNodi += 1
            .WriteStartElement("DatiAnagrafici")

            If vT(51).Length > 0 Then
                ' VB evaluates And before Or, so the test reads as (52 non-empty And 52 different
                ' from 51) Or 52 empty. IdFiscaleIVA is therefore skipped only when CodiceFiscale
                ' equals IdCodice. Two equal values give CodiceFiscale alone; two different values
                ' give both elements.
                If vT(52).Length > 0 And vT(52) <> vT(51) Or vT(52).Length = 0 Then
                    .WriteStartElement("IdFiscaleIVA")
                    .WriteStartElement("IdPaese")
                    .WriteString(vT(50))
                    .WriteEndElement()
                    .WriteStartElement("IdCodice")
                    .WriteString(vT(51))
                    .WriteEndElement()
                    .WriteEndElement()
                End If
            End If
            If vT(52).Length > 0 Then
                .WriteStartElement("CodiceFiscale")
                .WriteString(vT(52))
                .WriteEndElement()
            End If


            .WriteStartElement("Anagrafica")

            If vT(53).Length > 0 Then
                .WriteStartElement("Denominazione")
                .WriteString(vT(53))
                .WriteEndElement()
            Else
                .WriteStartElement("Nome")
                .WriteString(vT(54))
                .WriteEndElement()
                .WriteStartElement("Cognome")
                .WriteString(vT(55))
                .WriteEndElement()
            End If

            If vT(56).Length > 0 Then
                .WriteStartElement("Titolo")
                .WriteString(vT(56))
                .WriteEndElement()
            End If

            If vT(57).Length > 0 Then
                .WriteStartElement("CodEORI")
                .WriteString(vT(57))
                .WriteEndElement()
            End If
            .WriteEndElement()

            ' Closes DatiAnagrafici. Sede follows as its sibling inside CessionarioCommittente,
            ' and the second close after Sede ends the party itself.
            .WriteEndElement()
            .WriteStartElement("Sede")
            .WriteStartElement("Indirizzo")
            .WriteString(vT(58))
            .WriteEndElement()

            If vT(59).Length > 0 Then
                .WriteStartElement("NumeroCivico")
                .WriteString(vT(59))
                .WriteEndElement()
            End If

            .WriteStartElement("CAP")
            .WriteString(vT(60))
            .WriteEndElement()
            .WriteStartElement("Comune")
            .WriteString(vT(61))
            .WriteEndElement()
            If vT(62).Length > 0 Then
                .WriteStartElement("Provincia")
                .WriteString(vT(62))
                .WriteEndElement()
            End If
            .WriteStartElement("Nazione")
            .WriteString(vT(63))
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndElement()
            intNodi -= 1

            ' TerzoIntermediarioOSoggettoEmittente depends on its IdCodice (65), exactly like
            ' RappresentanteFiscale. It has the same structure and ends with the same
            ' three-element closing sequence.
            If vT(65).Length > 0 Then
                .WriteStartElement("TerzoIntermediarioOSoggettoEmittente")
                intNodi += 1
                .WriteStartElement("DatiAnagrafici")
                .WriteStartElement("IdFiscaleIVA")
                .WriteStartElement("IdPaese")
                .WriteString(vT(64))
                .WriteEndElement()
                .WriteStartElement("IdCodice")
                .WriteString(vT(65))
                .WriteEndElement()
                .WriteEndElement()
                If vT(66).Length > 0 Then
                    .WriteStartElement("CodiceFiscale")
                    .WriteString(vT(66))
                    .WriteEndElement()
                End If

                .WriteStartElement("Anagrafica")
                If vT(67).Length > 0 Then
                    .WriteStartElement("Denominazione")
                    .WriteString(vT(67))
                    .WriteEndElement()
                Else
                    .WriteStartElement("Nome")
                    .WriteString(vT(68))
                    .WriteEndElement()
                    .WriteStartElement("Cognome")
                    .WriteString(vT(69))
                    .WriteEndElement()
                End If
                If vT(70).Length > 0 Then
                    .WriteStartElement("Titolo")
                    .WriteString(vT(70))
                    .WriteEndElement()
                End If
                If vT(71).Length > 0 Then
                    .WriteStartElement("CodEORI")
                    .WriteString(vT(71))
                    .WriteEndElement()
                End If
                .WriteEndElement()

                .WriteEndElement()
                .WriteEndElement()
                intNodi -= 1

            End If

            ' SoggettoEmittente is a direct child of the header, written after all the party
            ' sections.
            If vT(72).Length > 0 Then
                .WriteStartElement("SoggettoEmittente")
                .WriteString(vT(72))
                .WriteEndElement()
            End If

            ' Closing the header brings the counter to 1, the root, which CreaXml closes after the
            ' bodies have been written.
            .WriteEndElement()
            intNodi -= 1

        End With

        vT = Nothing

        risultato.Clear()
        risultato = Nothing
        Return blnRitorno

    End Function

    ''' <summary>
    ''' Writes one FatturaElettronicaBody per Testata row, in date then number order. DatiGeneraliFT
    ''' opens the body and counts it in intNodi, and the body closes at the end of its own pass, so
    ''' after each invoice the counter holds the root alone, which ChiudiTag in CreaXml closes.
    ''' Returns False and writes nothing when Testata has no rows.
    ''' </summary>
    Private Function CorpoFattura(ByRef Scrittore As Xml.XmlTextWriter, ByRef intNodi As Integer) As Boolean
        Dim risultato As ArrayList
        Dim vF() As String
        Dim Controllo As New Hashtable
        Dim blnNodoAperto As Boolean = False
        Dim blnTrovato As Boolean = False

        ' Bodies appear in the file in the order of this ORDER BY: by document date, then by
        ' number.
        StringaSQL = "Select * from Testata order by dg_dgd_Data,dg_dgd_Numero"
        risultato = XmlEsiti()
        If risultato.Count = 0 Then
            Return blnTrovato
        End If

        blnTrovato = True

        With Scrittore

            ' All Testata rows are already in memory, so the section methods can overwrite
            ' StringaSQL freely while this loop runs.
            For indice As Integer = 0 To risultato.Count - 1
                vF = CType(risultato.Item(indice), String())
                ' Set before DatiGeneraliFT. The five DatiOrdiniContrattiVari calls, DatiSAL,
                ' DatiDDT and the methods after DatiBeniServizi all query by it. DatiGeneraliFT
                ' and DatiTrasporto take their main data from vF directly.
                strIdFt = vF(0)
                'apertura dati generali
                DatiGeneraliFT(Scrittore, intNodi, vF)

                'DatoOrdineAcquisto
                DatiOrdiniContrattiVari(Scrittore, "DatiOrdineAcquisto", "idOrdine")

                'I contratti
                DatiOrdiniContrattiVari(Scrittore, "DatiContratto", "idContratto")

                'Convenzione
                DatiOrdiniContrattiVari(Scrittore, "DatiConvenzione", "idConvenzione")

                'Ricezione
                DatiOrdiniContrattiVari(Scrittore, "DatiRicezione", "idRicezione")

                'Fatture collegate
                DatiOrdiniContrattiVari(Scrittore, "DatiFattureCollegate", "idFattColl")

                'Dati Stato avanzamento lavori
                DatiSAL(Scrittore)

                'DatiDDT
                DatiDDT(Scrittore)

                'Dati trasporto
                DatiTrasporto(Scrittore, vF)

                'Norma di riferimento
                If vF(41).Length > 0 Then
                    ' NormaDiRiferimento and FatturaPrincipale are the last children of
                    ' DatiGenerali, written after the transport data. A FatturaPrincipale number
                    ' in 42 requires a date in 43 that CDate can parse.
                    .WriteStartElement("NormaDiRiferimento")
                    .WriteString(vF(41))
                    .WriteEndElement()
                End If

                'Fatture principali
                If vF(42).Length > 0 Then
                    .WriteStartElement("FatturaPrincipale")
                    .WriteStartElement("NumeroFatturaPrincipale")
                    .WriteString(vF(42))
                    .WriteEndElement()
                    .WriteStartElement("DataFatturaPrincipale")
                    .WriteString(CDate(vF(43)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                    .WriteEndElement()
                End If
                ' Closes DatiGenerali opened in DatiGeneraliFT. The decrement balances the count
                ' taken there, and the body stays counted until the end of the pass.
                .WriteEndElement()
                intNodi -= 1

                '***** Dati Beni servizi ******
                .WriteStartElement("DatiBeniServizi")

                'Dettaglio Linee
                DettaglioLinee(Scrittore)

                'Dati riepilogo
                DatiRiepilogo(Scrittore)

                .WriteEndElement()  'Fine dati beni servizi
                '****** Fine Dati Beni servizi *****

                If IsDate(vF(44)) Then
                    ' DatiVeicoli is written only when column 44 parses as a date. TotalePercorso
                    ' from 45 is then written as stored, even when empty.
                    .WriteStartElement("DatiVeicoli")
                    .WriteStartElement("Data")
                    .WriteString(CDate(vF(44)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                    .WriteStartElement("TotalePercorso")
                    .WriteString(vF(45))
                    .WriteEndElement()
                    .WriteEndElement()
                End If

                'DettagloPagamento
                DettaglioPagamento(Scrittore)

                'Allegati
                Allegati(Scrittore, vF)

                ' Closes the FatturaElettronicaBody opened in DatiGeneraliFT.
                .WriteEndElement()
                intNodi -= 1

            Next

        End With

        Return blnTrovato

    End Function

    ''' <summary>
    ''' Opens FatturaElettronicaBody and DatiGenerali, counting both, and writes the whole
    ''' DatiGeneraliDocumento from the Testata row vT, closing it before returning. On return the
    ''' body and DatiGenerali are still open, and intNodi is 2 above its entry value. CorpoFattura
    ''' must therefore close DatiGenerali first and then the body. Cassa and invoice-level discount
    ''' rows are fetched by strIdFt, so it must already be set.
    ''' </summary>
    Private Sub DatiGeneraliFT(ByRef Scrittore As Xml.XmlTextWriter, ByRef intNodi As Integer, ByVal vT() As String)

        Scrittore.WriteStartElement("FatturaElettronicaBody")

        intNodi += 1
        Scrittore.WriteStartElement("DatiGenerali")

        intNodi += 1
        Scrittore.WriteStartElement("DatiGeneraliDocumento")

        intNodi += 1
        Scrittore.WriteStartElement("TipoDocumento")
        Scrittore.WriteString(vT(1))
        Scrittore.WriteEndElement()

        Scrittore.WriteStartElement("Divisa")
        Scrittore.WriteString(vT(2))
        Scrittore.WriteEndElement()

        Scrittore.WriteStartElement("Data")
        ' The document date in column 3 is required. Text that CDate cannot parse throws and ends
        ' the whole run.
        Scrittore.WriteString(CDate(vT(3)).ToString("yyyy-MM-dd"))
        Scrittore.WriteEndElement()

        Scrittore.WriteStartElement("Numero")
        Scrittore.WriteString(vT(4))
        Scrittore.WriteEndElement()


        ' DatiRitenuta depends on TipoRitenuta (5). The amount, rate and CausalePagamento in 6 to
        ' 8 are then written without further checks; 6 and 7 go through NumeroVirgola with 2 as
        ' its second argument.
        If vT(5).Length > 0 Then
            Scrittore.WriteStartElement("DatiRitenuta")
            Scrittore.WriteStartElement("TipoRitenuta")
            Scrittore.WriteString(vT(5))
            Scrittore.WriteEndElement()

            Scrittore.WriteStartElement("ImportoRitenuta")
            Scrittore.WriteString(NumeroVirgola(vT(6), 2))
            Scrittore.WriteEndElement()

            Scrittore.WriteStartElement("AliquotaRitenuta")
            Scrittore.WriteString(NumeroVirgola(vT(7), 2))
            Scrittore.WriteEndElement()

            Scrittore.WriteStartElement("CausalePagamento")
            Scrittore.WriteString(vT(8))
            Scrittore.WriteEndElement()
            Scrittore.WriteEndElement()
        End If

        ' DatiBollo depends on NumeroBollo (9), and ImportoBollo is taken from 10.
        If vT(9).Length > 0 Then
            Scrittore.WriteStartElement("DatiBollo")
            Scrittore.WriteStartElement("NumeroBollo")
            Scrittore.WriteString(vT(9))
            Scrittore.WriteEndElement()

            Scrittore.WriteStartElement("ImportoBollo")
            Scrittore.WriteString(NumeroVirgola(vT(10), 2))
            Scrittore.WriteEndElement()
            Scrittore.WriteEndElement()
        End If

        'Dettaglio cassa previdenziale
        DatiCassaPrevidenziale(Scrittore)
        ' The call order puts DatiCassaPrevidenziale rows before ScontoMaggiorazione rows, and
        ' both before ImportoTotaleDocumento inside DatiGeneraliDocumento.
        ScontoMaggiorazioneFT(Scrittore)
        ' ImportoTotaleDocumento and Arrotondamento (11 and 12) are omitted when they are zero.
        ' Both columns pass through CDbl, so they must hold numeric text.
        If CDbl(vT(11)) <> 0.0 Then
            Scrittore.WriteStartElement("ImportoTotaleDocumento")
            Scrittore.WriteString(NumeroVirgola(vT(11), 2))
            Scrittore.WriteEndElement()
        End If

        If CDbl(vT(12)) <> 0.0 Then
            Scrittore.WriteStartElement("Arrotondamento")
            Scrittore.WriteString(NumeroVirgola(vT(12), 2))
            Scrittore.WriteEndElement()
        End If

        If vT(13).Length > 0 Then
            Scrittore.WriteStartElement("Causale")
            Scrittore.WriteString(vT(13))
            Scrittore.WriteEndElement()
        End If

        ' CBool accepts True or False text, or a number; any other text throws. A true value
        ' writes Art73 with the fixed text SI, and a false value writes nothing.
        If CBool(vT(14)) = True Then
            Scrittore.WriteStartElement("Art73")
            Scrittore.WriteString("SI")
            Scrittore.WriteEndElement()
        End If

        'fine Dati generali documento
        Scrittore.WriteEndElement()
        intNodi -= 1

    End Sub

    ''' <summary>
    ''' Writes one DatiCassaPrevidenziale per row for the current invoice, sorted by TipoCassa,
    ''' straight into DatiGeneraliDocumento; with no rows nothing is written. AlCassa,
    ''' ImportoContributoCassa and AliquotaIVA are always written, and ImponibileCassa only when it
    ''' is non-zero. Columns 4 and 6 must convert with CDbl and CBool respectively.
    ''' </summary>
    Private Sub DatiCassaPrevidenziale(ByRef Scrittore As Xml.XmlTextWriter)

        Dim risultato As ArrayList

        StringaSQL = "Select * from DatiCassaPrevidenziale where idFattura=" & strIdFt & " order by TipoCassa"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If

        With Scrittore
            Dim vCP() As String

            For Indice As Integer = 0 To risultato.Count - 1

                vCP = CType(risultato.Item(Indice), String())
                .WriteStartElement("DatiCassaPrevidenziale")

                .WriteStartElement("TipoCassa")
                .WriteString(vCP(1))
                .WriteEndElement()

                .WriteStartElement("AlCassa")
                .WriteString(NumeroVirgola(vCP(2), 2))
                .WriteEndElement()

                .WriteStartElement("ImportoContributoCassa")
                .WriteString(NumeroVirgola(vCP(3), 2))
                .WriteEndElement()

                If CDbl(vCP(4)) <> 0.0 Then
                    .WriteStartElement("ImponibileCassa")
                    .WriteString(NumeroVirgola(vCP(4), 2))
                    .WriteEndElement()
                End If

                .WriteStartElement("AliquotaIVA")
                .WriteString(NumeroVirgola(vCP(5), 2))
                .WriteEndElement()


                If CBool(vCP(6)) = True Then
                    .WriteStartElement("Ritenuta")
                    .WriteString("SI")
                    .WriteEndElement()
                End If

                ' Natura is kept only when it is exactly two characters long, the same rule
                ' applied to Natura on lines and in the summary.
                If vCP(7).Length = 2 Then
                    .WriteStartElement("Natura")
                    .WriteString(vCP(7))
                    .WriteEndElement()
                End If

                If vCP(8).Length > 0 Then
                    .WriteStartElement("RiferimentoAmministrazione")
                    .WriteString(vCP(8))
                    .WriteEndElement()
                End If

                .WriteEndElement()

            Next
            vCP = Nothing
            risultato.Clear()
            risultato = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Writes one ScontoMaggiorazione per ScontoMaggiorazioneFattura row of the current invoice,
    ''' ordered by tipo. Tipo, Percentuale and Importo are always written, so empty percentage or
    ''' amount columns still produce elements.
    ''' </summary>
    Private Sub ScontoMaggiorazioneFT(ByRef Scrittore As Xml.XmlTextWriter)
        Dim risultato As ArrayList

        StringaSQL = "Select * from ScontoMaggiorazioneFattura where idFt=" & _
                                     strIdFt & " order by tipo"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If

        With Scrittore
            Dim vSM() As String


            For Indice As Integer = 0 To risultato.Count - 1

                vSM = CType(risultato.Item(Indice), String())
                .WriteStartElement("ScontoMaggiorazione")

                .WriteStartElement("Tipo")
                .WriteString(vSM(1))
                .WriteEndElement()

                .WriteStartElement("Percentuale")
                .WriteString(NumeroVirgola(vSM(2), 2))
                .WriteEndElement()

                .WriteStartElement("Importo")
                .WriteString(NumeroVirgola(vSM(3), 2))
                .WriteEndElement()

                .WriteEndElement()

            Next
            vSM = Nothing
            risultato.Clear()
            risultato = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Produces the same output as ScontoMaggiorazioneFT, but for a single invoice line, selected
    ''' by the line id passed in rather than by strIdFt. DettaglioLinee passes column 0 of its
    ''' Movimenti row and calls this between PrezzoUnitario and PrezzoTotale.
    ''' </summary>
    Private Sub ScontoMaggiorazioneLinee(ByRef Scrittore As Xml.XmlTextWriter, ByVal strIdLinea As String)

        Dim risultato As ArrayList

        StringaSQL = "Select * from ScontoMaggiorazioneRiga where idLinea=" & _
                                     strIdLinea & " order by tipo"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If

        With Scrittore
            Dim vSM() As String


            For Indice As Integer = 0 To risultato.Count - 1

                vSM = CType(risultato.Item(Indice), String())
                .WriteStartElement("ScontoMaggiorazione")

                .WriteStartElement("Tipo")
                .WriteString(vSM(1))
                .WriteEndElement()

                .WriteStartElement("Percentuale")
                .WriteString(NumeroVirgola(vSM(2), 2))
                .WriteEndElement()

                .WriteStartElement("Importo")
                .WriteString(NumeroVirgola(vSM(3), 2))
                .WriteEndElement()

                .WriteEndElement()

            Next
            vSM = Nothing
            risultato.Clear()
            risultato = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Writes one AltriDatiGestionali per row for the given line id, ordered by tipoDato. TipoDato
    ''' is always written; the text, number and date references each appear only when present.
    ''' Column 3 always passes through CDbl, so it must hold numeric text even when no number is
    ''' wanted.
    ''' </summary>
    Private Sub AltriDatiGestionali(ByRef Scrittore As Xml.XmlTextWriter, ByVal strIdLinea As String)
        Dim risultato As ArrayList

        StringaSQL = "Select * from AltriDatiGestionali where idLinea=" & _
                                        strIdLinea & " order by tipoDato"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If

        With Scrittore
            Dim vSM() As String

            For Indice As Integer = 0 To risultato.Count - 1

                vSM = CType(risultato.Item(Indice), String())
                .WriteStartElement("AltriDatiGestionali")

                .WriteStartElement("TipoDato")
                .WriteString(vSM(1))
                .WriteEndElement()

                If vSM(2).Length > 0 Then
                    .WriteStartElement("RiferimentoTesto")
                    .WriteString(vSM(2))
                    .WriteEndElement()
                End If

                If CDbl(vSM(3)) <> 0.0 Then
                    .WriteStartElement("RiferimentoNumerico")
                    .WriteString(NumeroVirgola(vSM(3), 3))
                    .WriteEndElement()
                End If

                If IsDate(vSM(4)) Then
                    .WriteStartElement("RiferimentoData")
                    .WriteString(CDate(vSM(4)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If

                .WriteEndElement()

            Next
            vSM = Nothing
            risultato.Clear()
            risultato = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Writes the block named by strTipo (DatiOrdineAcquisto, DatiContratto, DatiConvenzione,
    ''' DatiRicezione or DatiFattureCollegate, as CorpoFattura passes them), one element per
    ''' distinct idDocumento of the current invoice. Example: rows with (line, document) of (1, A),
    ''' (2, A), (0, B) give two elements. The first holds RiferimentoNumeroLinea 1 and 2 followed by
    ''' IdDocumento A; the second holds IdDocumento B alone. Date, NumItem and the codes come from
    ''' the last row of each group.
    ''' </summary>
    Private Sub DatiOrdiniContrattiVari(ByRef Scrittore As Xml.XmlTextWriter, ByVal strTipo As String, ByVal strNomeChiave As String)

        Dim risultato As ArrayList
        Dim vR() As String

        Dim Controllo As New Hashtable

        Dim blnNodoaperto As Boolean = False

        ' Reads the rows of the current invoice from the table named by strTipo, whose column
        ' strNomeChiave holds the invoice id, and the same name becomes the element name, so table
        ' and element must share it. The rows are ordered by idDocumento so that rows for one
        ' document are adjacent; the grouping below depends on this order.
        StringaSQL = "SELECT " & strTipo & ".* FROM " & strTipo & " where " & strNomeChiave & "=" & strIdFt & " Order by idDocumento,RiferimentoNumeroLinea ;"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub

        End If

        With Controllo
            ' Both keys start empty, and empty text stands for no previous value. A row whose
            ' value is itself empty cannot be told apart from a fresh start.
            .Add("IdDocumento", String.Empty)
            .Add("RiferimentoNumeroLinea", String.Empty)
        End With

        With Scrittore

            For Indice As Integer = 0 To risultato.Count - 1
                vR = CType(risultato.Item(Indice), String())
                ' Controllo keeps the last idDocumento seen, and an empty value means no row yet,
                ' so the first row always opens an element. A row with the same idDocumento as the
                ' one before adds only its RiferimentoNumeroLinea to the open element.
                If Controllo("IdDocumento") = "" Or Controllo("IdDocumento") <> vR(2) Then
                    .WriteStartElement(strTipo)
                    Controllo("IdDocumento") = vR(2)
                    Controllo("RiferimentoNumeroLinea") = String.Empty
                End If

                ' A line reference of 0 writes no RiferimentoNumeroLinea. A line number equal to
                ' the previous one of the same document is not repeated.
                If vR(1) <> 0 Then
                    ' The line reference vR(1) is compared with 0 as a number, so it must hold
                    ' numeric text. The line key is reset whenever a new document opens, so a line
                    ' number can repeat across documents but not twice in a row within one
                    ' document.
                    If Controllo("RiferimentoNumeroLinea") = "" Or Controllo("RiferimentoNumeroLinea") <> vR(1) Then
                        .WriteStartElement("RiferimentoNumeroLinea")
                        .WriteString(vR(1))
                        .WriteEndElement()
                        Controllo("RiferimentoNumeroLinea") = vR(1)
                    End If
                End If

                ' The element stays open while the next row is of the same document, so all its
                ' RiferimentoNumeroLinea come ahead of the IdDocumento block, which closes it.
                blnNodoaperto = Indice < risultato.Count - 1 AndAlso CType(risultato.Item(Indice + 1), String())(2) = vR(2)
                If Not blnNodoaperto Then
                    .WriteStartElement("IdDocumento")
                    .WriteString(vR(2))
                    .WriteEndElement()

                    If IsDate(vR(3)) Then
                        .WriteStartElement("Data")
                        .WriteString(CDate(vR(3)).ToString("yyyy-MM-dd"))
                        .WriteEndElement()
                    End If

                    If vR(4).Length > 0 Then
                        .WriteStartElement("NumItem")
                        .WriteString(vR(4))
                        .WriteEndElement()
                    End If

                    If vR(5).Length > 0 Then
                        .WriteStartElement("CodiceCommessaConvenzione")
                        .WriteString(vR(5))
                        .WriteEndElement()
                    End If

                    If vR(6).Length > 0 Then
                        .WriteStartElement("CodiceCUP")
                        .WriteString(vR(6))
                        .WriteEndElement()
                    End If

                    If vR(7).Length > 0 Then
                        .WriteStartElement("CodiceCIG")
                        .WriteString(vR(7))
                        .WriteEndElement()
                    End If
                    ' Closes the strTipo element that was opened on the first row of this
                    ' document.
                    .WriteEndElement()
                End If
            Next
        End With
        risultato.Clear()
        risultato = Nothing

    End Sub

    ''' <summary>
    ''' Writes one RiferimentoFase per DatiSAL row of the current invoice, ordered by
    ''' RiferimentoFase, directly under the element that is currently open.
    ''' </summary>
    Private Sub DatiSAL(ByRef Scrittore As Xml.XmlTextWriter)
        Dim risultato As ArrayList

        StringaSQL = "Select * from DatiSAL where idFt=" & strIdFt & " Order by RiferimentoFase"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If
        Dim vR() As String
        With Scrittore

            For Indice As Integer = 0 To risultato.Count - 1
                vR = CType(risultato.Item(Indice), String())

                .WriteStartElement("RiferimentoFase")
                .WriteString(vR(1))
                .WriteEndElement()

            Next
        End With
        vR = Nothing
        risultato.Clear()
        risultato = Nothing

    End Sub

    Private Sub DatiDDT(ByRef Scrittore As Xml.XmlTextWriter)
        Dim risultato As ArrayList
        Dim vR() As String
        Dim Controllo As New Hashtable

        With Controllo
            'Variabili di controllo
            .Add("NumeroDDT", String.Empty)
            .Add("RifNumeroLinea", String.Empty)
        End With

        ' The columns are named in the select list, so vR(0) to vR(2) are number, date and line
        ' reference whatever the column order of the table.
        StringaSQL = "Select ddt_NumeroDDT, ddt_DataDDT,ddt_RiferimentoNumeroLinea from Movimenti where idFattura=" _
                     & strIdFt & " Order by id"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If
        ' When no row has a DDT number, no DatiDDT element is written at all.
        If Not DDTtrue(risultato) Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If

        With Scrittore
            .WriteStartElement("DatiDDT")

            For Indice As Integer = 0 To risultato.Count - 1
                vR = CType(risultato.Item(Indice), String())

                ' The key joins the number and date text, so the same number with a different date
                ' starts a new pair. A row with no number or an unparsable date writes no pair and
                ' leaves the key unchanged, so its line reference is listed under the previous
                ' pair.
                If Controllo("NumeroDDT") = "" Or Controllo("NumeroDDT") <> vR(0) + vR(1) Then
                    If vR(0).Length > 0 And IsDate(vR(1)) Then
                        .WriteStartElement("NumeroDDT")
                        .WriteString(vR(0))
                        .WriteEndElement()
                        .WriteStartElement("DataDDT")
                        .WriteString(CDate(vR(1)).ToString("yyyy-MM-dd"))
                        .WriteEndElement()
                        Controllo("NumeroDDT") = vR(0) + vR(1)
                    End If
                End If

                ' The line key is not reset when a new pair starts, so a line equal to the one
                ' just written is skipped even across pairs. vR(2) must convert with CDbl.
                If CDbl(vR(2)) <> 0.0 Then
                    If Controllo("RifNumeroLinea") = "" Or Controllo("RifNumeroLinea") <> vR(2) Then
                        .WriteStartElement("RiferimentoNumeroLinea")
                        .WriteString(vR(2))
                        .WriteEndElement()
                        Controllo("RifNumeroLinea") = vR(2)
                    End If
                End If

            Next
            .WriteEndElement()
        End With
        vR = Nothing
        risultato.Clear()
        risultato = Nothing

    End Sub

    ''' <summary>
    ''' Returns True at the first row whose first column is non-empty. Returns False for an empty
    ''' list or when every row is blank in that column. Each item is indexed late-bound as an array.
    ''' </summary>
    Private Function DDTtrue(ByVal listaDDT As ArrayList) As Boolean
        DDTtrue = False
        For indice As Integer = 0 To listaDDT.Count - 1
            If listaDDT.Item(indice)(0) = "" Then
                DDTtrue = False
            Else
                DDTtrue = True
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' Decides whether DatiTrasporto is written at all, returning True as soon as one checked
    ''' Testata column holds text, a positive number or a parsable date. Columns 17, 21, 35, 36, 38
    ''' and 39 are not checked, so a row with only those set writes no DatiTrasporto. The checks run
    ''' in order, so columns 26, 29 and 30 reach CDbl only if every earlier check failed, and then
    ''' they must be numeric.
    ''' </summary>
    Private Function EsistenzaDatiTrasporto(ByRef vT() As String) As Boolean


        If vT(15).Length > 0 Then
            Return True
        End If

        If vT(16).Length > 0 Then
            Return True
        End If

        If vT(18).Length > 0 Then
            Return True
        End If
        If vT(19).Length > 0 Then
            Return True
        End If
        If vT(20).Length > 0 Then
            Return True
        End If

        If vT(22).Length > 0 Then
            Return True
        End If

        If vT(23).Length > 0 Then
            Return True
        End If
        If vT(24).Length > 0 Then
            Return True
        End If
        If vT(25).Length > 0 Then
            Return True
        End If
        If CDbl(vT(26)) > 0.0 Then
            Return True
        End If
        If vT(27).Length > 0 Then
            Return True
        End If
        If vT(28).Length > 0 Then
            Return True
        End If
        If CDbl(vT(29)) > 0.0 Then
            Return True
        End If

        If CDbl(vT(30)) > 0.0 Then
            Return True
        End If
        If IsDate(vT(31)) Then
            Return True
        End If
        If IsDate(vT(32)) Then
            Return True
        End If
        If vT(33).Length > 0 Then
            Return True
        End If
        If vT(34).Length > 0 Then
            Return True
        End If

        If vT(37).Length > 0 Then
            Return True
        End If

        If IsDate(vT(40)) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes DatiTrasporto from Testata columns 15 to 40, but only when EsistenzaDatiTrasporto
    ''' allows it. Each child element is checked on its own, and the output order follows the order
    ''' of the code.
    ''' </summary>
    Private Sub DatiTrasporto(ByRef Scrittore As Xml.XmlTextWriter, ByVal vT() As String)
        Dim dataConv As DateTime

        If Not EsistenzaDatiTrasporto(vT) Then
            Exit Sub
        End If

        With Scrittore

            .WriteStartElement("DatiTrasporto")

            ' DatiAnagraficiVettore depends on the carrier IdCodice (16). The names, EORI and
            ' NumeroLicenzaGuida in 18 to 23 are written only inside it.
            If vT(16).Length > 0 Then
                .WriteStartElement("DatiAnagraficiVettore")
                .WriteStartElement("IdFiscaleIVA")
                .WriteStartElement("IdPaese")
                .WriteString(vT(15))
                .WriteEndElement()
                .WriteStartElement("IdCodice")
                .WriteString(vT(16))
                .WriteEndElement()
                .WriteEndElement()
                If vT(17).Length > 0 Then
                    .WriteStartElement("CodiceFiscale")
                    .WriteString(vT(17))
                    .WriteEndElement()
                End If

                .WriteStartElement("Anagrafica")

                If vT(18).Length > 0 Then
                    .WriteStartElement("Denominazione")
                    .WriteString(vT(18))
                    .WriteEndElement()
                Else
                    .WriteStartElement("Nome")
                    .WriteString(vT(19))
                    .WriteEndElement()
                    .WriteStartElement("Cognome")
                    .WriteString(vT(20))
                    .WriteEndElement()
                End If

                If vT(21).Length > 0 Then
                    .WriteStartElement("Titolo")
                    .WriteString(vT(21))
                    .WriteEndElement()
                End If

                If vT(22).Length > 0 Then
                    .WriteStartElement("CodEORI")
                    .WriteString(vT(22))
                    .WriteEndElement()
                End If

                .WriteEndElement()

                If vT(23).Length > 0 Then
                    .WriteStartElement("NumeroLicenzaGuida")
                    .WriteString(vT(23))
                    .WriteEndElement()
                End If

                .WriteEndElement()
            End If

            If vT(24).Length > 0 Then
                .WriteStartElement("MezzoTrasporto")
                .WriteString(vT(24))
                .WriteEndElement()
            End If

            If vT(25).Length > 0 Then
                .WriteStartElement("CausaleTrasporto")
                .WriteString(vT(25))
                .WriteEndElement()
            End If

            ' NumeroColli is written as stored text when it is positive, not through
            ' NumeroVirgola; the two weights use NumeroVirgola with 3.
            If CDbl(vT(26)) > 0 Then
                .WriteStartElement("NumeroColli")
                .WriteString(vT(26))
                .WriteEndElement()
            End If

            If vT(27).Length > 0 Then
                .WriteStartElement("Descrizione")
                .WriteString(vT(27))
                .WriteEndElement()
            End If

            If vT(28).Length > 0 Then
                .WriteStartElement("UnitaMisuraPeso")
                .WriteString(vT(28))
                .WriteEndElement()
            End If

            If CDbl(vT(29)) > 0 Then
                .WriteStartElement("PesoLordo")
                .WriteString(NumeroVirgola(vT(29), 3))
                .WriteEndElement()
            End If
            If CDbl(vT(30)) > 0 Then
                .WriteStartElement("PesoNetto")
                .WriteString(NumeroVirgola(vT(30), 3))
                .WriteEndElement()
            End If
            If IsDate(vT(31)) Then
                .WriteStartElement("DataOraRitiro")
                dataConv = CDate(vT(31))
                ' The "O" format gives the date, the time and seven fractional-second digits. A
                ' value from CDate has unspecified kind, so no offset or Z is appended.
                ' DataOraConsegna below uses the same format.
                .WriteString(dataConv.ToString("O"))
                .WriteEndElement()
            End If
            If IsDate(vT(32)) Then
                .WriteStartElement("DataInizioTrasporto")
                .WriteString(CDate(vT(32)).ToString("yyyy-MM-dd"))
                .WriteEndElement()
            End If

            If vT(33).Length > 0 Then
                .WriteStartElement("TipoResa")
                .WriteString(vT(33))
                .WriteEndElement()
            End If

            ' IndirizzoResa depends on its Indirizzo (34). CAP, Comune and Nazione are then always
            ' written.
            If vT(34).Length > 0 Then
                .WriteStartElement("IndirizzoResa")

                .WriteStartElement("Indirizzo")
                .WriteString(vT(34))
                .WriteEndElement()

                If vT(35).Length > 0 Then
                    .WriteStartElement("NumeroCivico")
                    .WriteString(vT(35))
                    .WriteEndElement()
                End If

                .WriteStartElement("CAP")
                .WriteString(vT(36))
                .WriteEndElement()

                .WriteStartElement("Comune")
                .WriteString(vT(37))
                .WriteEndElement()

                If vT(38).Length > 0 Then
                    .WriteStartElement("Provincia")
                    .WriteString(vT(38))
                    .WriteEndElement()
                End If

                .WriteStartElement("Nazione")
                .WriteString(vT(39))
                .WriteEndElement()

                .WriteEndElement()  'Fine IndirizzoResa
            End If

            If IsDate(vT(40)) Then
                .WriteStartElement("DataOraConsegna")
                dataConv = CDate(vT(40))
                .WriteString(dataConv.ToString("O"))
                .WriteEndElement()
            End If

            .WriteEndElement()  'Fine Dati trasporto

        End With

    End Sub

    ''' <summary>
    ''' Writes one DettaglioLinee per Movimenti row of the current invoice, in line-number order.
    ''' Column 0 of each row keys the per-line ScontoMaggiorazione and AltriDatiGestionali queries.
    ''' Those queries overwrite StringaSQL, which does not disturb this loop because the line rows
    ''' are already in memory.
    ''' </summary>
    Private Sub DettaglioLinee(ByRef Scrittore As Xml.XmlTextWriter)
        Dim risultato As ArrayList
        Dim vDL() As String

        StringaSQL = "Select * from Movimenti where idFattura=" & strIdFt & " Order by dbs_dl_NumeroLinea"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If
        With Scrittore

            For Indice As Integer = 0 To risultato.Count - 1
                vDL = CType(risultato.Item(Indice), String())

                .WriteStartElement("DettaglioLinee")
                .WriteStartElement("NumeroLinea")
                .WriteString(vDL(5))
                .WriteEndElement()
                ' TipoCessionePrestazione is written only when it is exactly two characters long.
                If vDL(6).Length = 2 Then
                    .WriteStartElement("TipoCessionePrestazione")
                    .WriteString(vDL(6))
                    .WriteEndElement()
                End If

                ' CodiceArticolo depends on CodiceTipo (7). CodiceValore from 8 is then written
                ' without a check.
                If vDL(7).Length > 0 Then
                    .WriteStartElement("CodiceArticolo")
                    .WriteStartElement("CodiceTipo")
                    .WriteString(vDL(7))
                    .WriteEndElement()
                    .WriteStartElement("CodiceValore")
                    .WriteString(vDL(8))
                    .WriteEndElement()
                    .WriteEndElement()
                End If
                .WriteStartElement("Descrizione")
                .WriteString(vDL(9))
                .WriteEndElement()

                ' Quantita is omitted when it is zero. PrezzoUnitario, PrezzoTotale and
                ' AliquotaIVA are always written, and the two prices use 5 as the NumeroVirgola
                ' argument.
                If CDbl(vDL(10)) <> 0.0 Then
                    .WriteStartElement("Quantita")
                    .WriteString(NumeroVirgola(vDL(10), 2))
                    .WriteEndElement()
                End If

                If vDL(11).Length > 0 Then
                    .WriteStartElement("UnitaMisura")
                    .WriteString(vDL(11))
                    .WriteEndElement()
                End If

                If IsDate(vDL(12)) Then
                    .WriteStartElement("DataInizioPeriodo")
                    .WriteString(CDate(vDL(12)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If

                If IsDate(vDL(13)) Then
                    .WriteStartElement("DataFinePeriodo")
                    .WriteString(CDate(vDL(13)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If
                .WriteStartElement("PrezzoUnitario")
                .WriteString(NumeroVirgola(vDL(14), 5))
                .WriteEndElement()

                ' Line discounts sit between PrezzoUnitario and PrezzoTotale. AltriDatiGestionali
                ' is written last in the line.
                ScontoMaggiorazioneLinee(Scrittore, vDL(0))
                .WriteStartElement("PrezzoTotale")
                .WriteString(NumeroVirgola(vDL(15), 5))
                .WriteEndElement()

                .WriteStartElement("AliquotaIVA")
                .WriteString(NumeroVirgola(vDL(16), 2))
                .WriteEndElement()

                If CBool(vDL(17)) = True Then
                    .WriteStartElement("Ritenuta")
                    .WriteString("SI")
                    .WriteEndElement()
                End If

                If vDL(18).Length = 2 Then
                    .WriteStartElement("Natura")
                    .WriteString(vDL(18))
                    .WriteEndElement()
                End If

                If vDL(19).Length > 0 Then
                    .WriteStartElement("RiferimentoAmministrazione")
                    .WriteString(vDL(19))
                    .WriteEndElement()
                End If

                AltriDatiGestionali(Scrittore, vDL(0))

                .WriteEndElement()

            Next

        End With

    End Sub

    ''' <summary>
    ''' Writes one DatiRiepilogo per row for the current invoice. The query has no ORDER BY, so the
    ''' order is whatever the database returns. AliquotaIVA, ImponibileImporto and Imposta are
    ''' always written, and columns 3 and 4 must convert with CDbl.
    ''' </summary>
    Private Sub DatiRiepilogo(ByRef Scrittore As Xml.XmlTextWriter)

        Dim risultato As ArrayList
        Dim vDR() As String

        StringaSQL = "Select * from DatiRiepilogo where idFattura=" & strIdFt

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If

        With Scrittore

            For Indice As Integer = 0 To risultato.Count - 1
                vDR = CType(risultato.Item(Indice), String())
                .WriteStartElement("DatiRiepilogo")

                '*AliquotaIva
                .WriteStartElement("AliquotaIVA")
                .WriteString(NumeroVirgola(vDR(1), 2))
                .WriteEndElement()

                '*Natura
                If vDR(2).Length = 2 Then
                    .WriteStartElement("Natura")
                    .WriteString(vDR(2))
                    .WriteEndElement()
                End If

                '* SpeseAccesorie
                If CDbl(vDR(3)) <> 0 Then
                    .WriteStartElement("SpeseAccessorie")
                    .WriteString(NumeroVirgola(vDR(3), 2))
                    .WriteEndElement()
                End If

                '*Arrotondamento
                If CDbl(vDR(4)) <> 0 Then
                    .WriteStartElement("Arrotondamento")
                    .WriteString(NumeroVirgola(vDR(4), 2))
                    .WriteEndElement()
                End If

                '*ImponibileImporto
                .WriteStartElement("ImponibileImporto")
                .WriteString(NumeroVirgola(vDR(5), 2))
                .WriteEndElement()

                '*Imposta
                .WriteStartElement("Imposta")
                .WriteString(NumeroVirgola(vDR(6), 2))
                .WriteEndElement()

                '*EsigiblitaIVA
                If vDR(7).Length = 1 Then
                    .WriteStartElement("EsigibilitaIVA")
                    .WriteString(vDR(7))
                    .WriteEndElement()
                End If
                '*RiferimentoNormativo
                If vDR(8).Length > 0 Then
                    .WriteStartElement("RiferimentoNormativo")
                    .WriteString(vDR(8))
                    .WriteEndElement()
                End If

                .WriteEndElement()

            Next

        End With

    End Sub

    ''' <summary>
    ''' Writes the payment data for the current invoice: one DatiPagamento for each run of equal
    ''' CondizioniPagamento, each holding one DettaglioPagamento per row sorted by due date.
    ''' Example: conditions A, A, B give DatiPagamento A with two details and DatiPagamento B with
    ''' one.
    ''' </summary>
    Private Sub DettaglioPagamento(ByRef Scrittore As Xml.XmlTextWriter)
        Dim risultato As ArrayList
        Dim vP() As String
        Dim Controllo As New Hashtable

        ' Rows are ordered by payment condition so instalments of one condition are adjacent. Each
        ' time the condition changes the DatiPagamento before closes and a new one opens with its
        ' CondizioniPagamento, and every row then adds one DettaglioPagamento.
        StringaSQL = "Select * from DatiPagamento where idFatt=" & strIdFt & " order by CondizioniPagamento,DataScadenzaPagamento;"

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If
        With Controllo
            .Add("CondizioniPagamento", String.Empty)
        End With

        With Scrittore

            For Indice As Integer = 0 To risultato.Count - 1

                vP = CType(risultato.Item(Indice), String())
                ' An empty condition matches the empty key, so every row with an empty condition
                ' opens its own DatiPagamento.
                If Controllo("CondizioniPagamento") = "" Or Controllo("CondizioniPagamento") <> vP(1) Then
                    ' The first row has nothing to close. Each later change of condition closes
                    ' the previous DatiPagamento, and the last one is closed after the loop.
                    If Indice > 0 Then .WriteEndElement()
                    .WriteStartElement("DatiPagamento")
                    .WriteStartElement("CondizioniPagamento")
                    .WriteString(vP(1))
                    .WriteEndElement()
                    Controllo("CondizioniPagamento") = vP(1)
                End If

                .WriteStartElement("DettaglioPagamento")

                If vP(2).Length > 0 Then
                    .WriteStartElement("Beneficiario")
                    .WriteString(vP(2))
                    .WriteEndElement()
                End If

                .WriteStartElement("ModalitaPagamento")
                .WriteString(vP(3))
                .WriteEndElement()

                If IsDate(vP(4)) Then
                    .WriteStartElement("DataRiferimentoTerminiPagamento")
                    .WriteString(CDate(vP(4)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If

                ' GiorniTerminiPagamento is written as stored text when it is positive. Columns 5,
                ' 18 and 20 must convert with CDbl.
                If CDbl(vP(5)) > 0 Then
                    .WriteStartElement("GiorniTerminiPagamento")
                    .WriteString(vP(5))
                    .WriteEndElement()
                End If

                If IsDate(vP(6)) Then
                    .WriteStartElement("DataScadenzaPagamento")
                    .WriteString(CDate(vP(6)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If

                .WriteStartElement("ImportoPagamento")
                .WriteString(NumeroVirgola(vP(7), 2))
                .WriteEndElement()

                If vP(8).Length > 0 Then
                    .WriteStartElement("CodUfficioPostale")
                    .WriteString(vP(8))
                    .WriteEndElement()
                End If

                If vP(9).Length > 0 Then
                    .WriteStartElement("CognomeQuietanzante")
                    .WriteString(vP(9))
                    .WriteEndElement()
                End If

                If vP(10).Length > 0 Then
                    .WriteStartElement("NomeQuietanzante")
                    .WriteString(vP(10))
                    .WriteEndElement()
                End If

                If vP(11).Length > 0 Then
                    .WriteStartElement("CFQuietanzante")
                    .WriteString(vP(11))
                    .WriteEndElement()
                End If

                If vP(12).Length > 0 Then
                    .WriteStartElement("TitoloQuietanzante")
                    .WriteString(vP(12))
                    .WriteEndElement()
                End If

                If vP(13).Length > 0 Then
                    .WriteStartElement("IstitutoFinanziario")
                    .WriteString(vP(13))
                    .WriteEndElement()
                End If

                If vP(14).Length > 0 Then
                    .WriteStartElement("IBAN")
                    .WriteString(vP(14))
                    .WriteEndElement()
                End If

                If vP(15).Length > 0 Then
                    .WriteStartElement("ABI")
                    .WriteString(vP(15))
                    .WriteEndElement()
                End If

                If vP(16).Length > 0 Then
                    .WriteStartElement("CAB")
                    .WriteString(vP(16))
                    .WriteEndElement()
                End If

                If vP(17).Length > 0 Then
                    .WriteStartElement("BIC")
                    .WriteString(vP(17))
                    .WriteEndElement()
                End If

                If CDbl(vP(18)) > 0 Then
                    .WriteStartElement("ScontoPagamentoAnticipato")
                    .WriteString(NumeroVirgola(vP(18), 2))
                    .WriteEndElement()
                End If

                If IsDate(vP(19)) Then
                    .WriteStartElement("DataLimitePagamentoAnticipato")
                    .WriteString(CDate(vP(19)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If

                If CDbl(vP(20)) > 0 Then
                    .WriteStartElement("PenalitaPagamentiRitardati")
                    .WriteString(NumeroVirgola(vP(20), 2))
                    .WriteEndElement()
                End If

                If IsDate(vP(21)) Then
                    .WriteStartElement("DataDecorrenzaPenale")
                    .WriteString(CDate(vP(21)).ToString("yyyy-MM-dd"))
                    .WriteEndElement()
                End If

                If vP(22).Length > 0 Then
                    .WriteStartElement("CodicePagamento")
                    .WriteString(vP(22))
                    .WriteEndElement()
                End If

                .WriteEndElement()

            Next
            ' Closes the last DatiPagamento. It is reached only when at least one row exists, so
            ' one DatiPagamento is open at this point.
            .WriteEndElement()
        End With
        vP = Nothing

    End Sub

    ''' <summary>
    ''' Writes one Allegati element per row for the current invoice, in database order because the
    ''' query has no ORDER BY. NomeAttachment is always written; compression, format and description
    ''' are written only when non-empty.
    ''' </summary>
    Private Sub Allegati(ByRef Scrittore As Xml.XmlTextWriter, ByVal vT() As String)
        Dim risultato As ArrayList
        Dim vA() As String

        StringaSQL = "Select * from Allegati where idFt=" & strIdFt

        risultato = XmlEsiti()

        If risultato.Count = 0 Then
            risultato.Clear()
            risultato = Nothing
            Exit Sub
        End If

        With Scrittore

            For Indice As Integer = 0 To risultato.Count - 1
                vA = CType(risultato.Item(Indice), String())
                .WriteStartElement("Allegati")

                .WriteStartElement("NomeAttachment")
                .WriteString(vA(1))
                .WriteEndElement()

                If vA(2).Length > 0 Then
                    .WriteStartElement("AlgoritmoCompressione")
                    .WriteString(vA(2))
                    .WriteEndElement()
                End If

                If vA(3).Length > 0 Then
                    .WriteStartElement("FormatoAttachment")
                    .WriteString(vA(3))
                    .WriteEndElement()
                End If

                If vA(4).Length > 0 Then
                    .WriteStartElement("DescrizioneAttachment")
                    .WriteString(vA(4))
                    .WriteEndElement()
                End If

                .WriteEndElement()
            Next

        End With

    End Sub

    ''' <summary>
    ''' Builds the file name from the first Generali row as column 1, column 2, an underscore,
    ''' column 73 and .xml, and sets PercFileXML from column 74 as a side effect. Columns 1 and 2
    ''' are the ones written as IdPaese and IdCodice of IdTrasmittente. Example: AA, 123 and 00001
    ''' give AA123_00001.xml. Returns empty text when Generali has no rows or the row has only one
    ''' column.
    ''' </summary>
    Private Function RicavaNomeFT() As String
        Dim risultato As ArrayList
        Dim vG() As String = New String() {""}
        Dim strFileName As String = String.Empty

        StringaSQL = "select * from Generali"

        risultato = XmlEsiti()
        If risultato.Count > 0 Then
            vG = CType(risultato.Item(0), String())
        Else
            Return strFileName
        End If

        risultato.Clear()
        risultato = Nothing
        Dim strVal(4) As String
        ' The row must have more than one column, and indexes 73 and 74 need at least 75.
        If vG.Count > 1 Then
            strVal(0) = vG(1)
            strVal(1) = vG(2)
            strVal(2) = "_"
            strVal(3) = vG(73)
            strVal(4) = ".xml"
            strFileName = String.Concat(strVal)
            ' Overwrites any folder the caller set, and CreaXml uses this value for the path.
            PercFileXML = vG(74)
        End If
        Return strFileName

    End Function

    ''' <summary>
    ''' Deletes every Testata row and the rows of the five tables read by DatiOrdiniContrattiVari,
    ''' and blanks the listed Generali columns. All statements go through one ExecuteSQLNonQuery
    ''' call in array order. Tables such as Movimenti, DatiPagamento and Allegati are not in the
    ''' list, so their rows stay.
    ''' </summary>
    Private Sub ResettaDB()

        Dim sqlScriptCanc As String() = {"Delete * from Testata;", "Delete * from DatiOrdineAcquisto;", _
                                         "Delete * from DatiFattureCollegate;", "Delete * from DatiConvenzione;", _
                                         "Delete * from DatiContratto;", "Delete * from DatiRicezione;", "Update Generali set " & _
                                      " dt_CodiceDestinatario='',cc_da_fi_IdCodice='',cc_da_CodiceFiscale='',cc_da_a_Denominazione='',cc_da_a_Nome='', cc_da_a_Cognome='',cc_da_a_Titolo='', cc_da_a_CodEORI='', cc_sede_Indirizzo='',cc_sede_NumeroCivico='',cc_sede_CAP='',cc_sede_Comune='',cc_sede_Provincia='';"}
        Dim db As New cOdbcDB

        db.Connessione_DB = ConnessioneDB
        db.ExecuteSQLNonQuery(sqlScriptCanc)
        db = Nothing
    End Sub

    ''' <summary>
    ''' Output folder used by CreaXml. RicavaNomeFT sets it from Generali on each run, so a value
    ''' set beforehand is replaced.
    ''' </summary>
    Public Property PercFileXML() As String
        Get
            Return _strPercFileXML
        End Get
        Set(ByVal value As String)
            _strPercFileXML = value
        End Set
    End Property


    ''' <summary>
    ''' Query text read by XmlEsiti. Every reader sets it immediately before calling XmlEsiti, so
    ''' after CreaXml it holds the last query that was run.
    ''' </summary>
    Public Property StringaSQL() As String
        Get
            Return _strSql
        End Get
        Set(ByVal value As String)
            _strSql = value
        End Set
    End Property

    ''' <summary>
    ''' Connection string passed to both forms and to each cOdbcDB. It must be set before
    ''' ApriFormDati or CreaXml is called.
    ''' </summary>
    Public Property ConnessioneDB() As String
        Get
            Return _ConnessioneDB
        End Get
        Set(ByVal value As String)
            _ConnessioneDB = value
        End Set
    End Property
End Class
