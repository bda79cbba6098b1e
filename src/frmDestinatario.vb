' The form edits the invoice recipient and the sender fields of the company row kept in Generali.
' On Load, RicavaId reads Generali and keeps that row's id in strIdGenerali. It also proposes the
' next send progressives and fills the recipient fields; if no row is found, the Activated handler
' closes the form. The search menu builds a LIKE query on DestinatarioFt and hands it to cRicerca,
' whose ValoreGenerato event fills the fields and clears blnNuovo. Save validates, writes
' DestinatarioFt and then the Generali row, records the outcome read through blnRisultato, and
' closes the form, which FormClosed then disposes.
Imports System.Data.OleDb
Friend Class frmDestinatario
    ''' <summary>
    ''' Kept in a WithEvents field so that ValoreGenerato from the search reaches this form.
    ''' </summary>
    Private WithEvents cerca As cRicerca
    ''' <summary>
    ''' Starts True, and the search sets it to False when it fills in a recipient on file, so Save
    ''' then issues an UPDATE on DestinatarioFt rather than an INSERT.
    ''' </summary>
    Private blnNuovo As Boolean = True
    ''' <summary>
    ''' Set only by RicavaId, from column 0 of Generali read as an integer. It stays empty when no
    ''' row was read, which Load uses to schedule closing. Save appends it unquoted after "where
    ''' id=" in its Generali update.
    ''' </summary>
    Private strIdGenerali As String = String.Empty
    ''' <summary>
    ''' Set by Load when Generali has no row; the form is closed from Activated rather than from
    ''' inside Load.
    ''' </summary>
    Private blnChiudi As Boolean = False
    Private _Connessione As String
    ''' <summary>
    ''' Connection string used by the search, by cOdbcDB in Save and by the OleDbConnection in
    ''' RicavaId. Load reads it at once, so it must be set before the form is shown.
    ''' </summary>
    Property ConnessioneDati() As String
        Get
            Return _Connessione
        End Get
        Set(ByVal value As String)
            _Connessione = value
        End Set
    End Property

    ''' <summary>
    ''' One handler serves the four search menu items, and the sender picks the column to filter.
    ''' Quotes are doubled, so O'Neil becomes O''Neil inside the literal. The text is wrapped in %,
    ''' so an empty entry, which is what InputBox returns on Cancel, matches every row.
    ''' </summary>
    Private Sub mnuRicerche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRicercaPerCodice.Click, mnuRicercaPerCognome.Click, mnuRicercaDenominazione.Click, mnuRicercaPerNome.Click
        Dim strSQL As String = String.Empty
        Dim strSearch As String = String.Empty
        If sender.Equals(Me.mnuRicercaPerCodice) Then
            strSearch = InputBox("Digitare il codice Cliente", "Ricerca per codice", "")
            strSQL = "select * from DestinatarioFt where CodClienteInterno like('%" & strSearch.Replace("'", "''") & "%')"
        ElseIf sender.Equals(Me.mnuRicercaPerCognome) Then
            strSearch = InputBox("Digitare il cognome Cliente", "Ricerca per cognome", "")
            strSQL = "select * from DestinatarioFt where Cognome like('%" & strSearch.Replace("'", "''") & "%')"
        ElseIf sender.Equals(Me.mnuRicercaDenominazione) Then
            strSearch = InputBox("Digitare la Denominazione del Cliente", "Ricerca per denominazione", "")
            strSQL = "select * from DestinatarioFt where Denominazione like('%" & strSearch.Replace("'", "''") & "%')"
        Else
            strSearch = InputBox("Digitare il nome del Cliente", "Ricerca per nome", "")
            strSQL = "select * from DestinatarioFt where Nome like('%" & strSearch.Replace("'", "''") & "%')"
        End If
        ' A new cRicerca is made for each search; assigning it to the WithEvents field attaches
        ' ValoreGenerato to this instance.
        cerca = New cRicerca
        With cerca
            .ConnessioneDb = Me.ConnessioneDati
            .strSQL = strSQL
            .TitoloApplicazione = "Ricerca destinatario fattura..."
            .Avvia()
        End With
    End Sub
    ''' <summary>
    ''' An empty first element means nothing was chosen, and fields and blnNuovo are left as they
    ''' were. Positions 0 to 15 map to the fields in the same order as the column list of the INSERT
    ''' in Save.
    ''' </summary>
    Private Sub cerca_ValoreGenerato(ByVal strVal() As String) Handles cerca.ValoreGenerato
        If strVal(0).Length = 0 Then Exit Sub
        blnNuovo = False
        Me.txtCodDestinatario.Text = strVal(0)
        Me.txtCodInterno.Text = strVal(1)
        Me.txtIdPaeseDest.Text = strVal(2)
        Me.txtIdFiscDest.Text = strVal(3)
        Me.txtCodFiscDest.Text = strVal(4)
        Me.txtDenominazioneDest.Text = strVal(5)
        Me.txtNomeDest.Text = strVal(6)
        Me.txtCognomeDest.Text = strVal(7)
        Me.txtTitoloDest.Text = strVal(8)
        Me.txtCodEORIDest.Text = strVal(9)
        Me.txtSedeIndirizzoDest.Text = strVal(10)
        Me.txtSedeCivicoDest.Text = strVal(11)
        Me.txtSedeCapDest.Text = strVal(12)
        Me.txtSedeComuneDest.Text = strVal(13)
        Me.txtSedeProvDest.Text = strVal(14)
        Me.txtSedeNazioneDest.Text = strVal(15)
        ' Releases the search object; the next menu click creates a fresh one.
        cerca = Nothing
    End Sub

    ''' <summary>
    ''' Runs two separate statements, first on DestinatarioFt and then on Generali. Only the count
    ''' from the second decides _Risultato, because intRis is overwritten.
    ''' </summary>
    Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
        Dim strSQL As String = String.Empty
        Dim clsDb As New cOdbcDB
        Dim intRis As Integer = 0
        If ControlloDati() = False Then Exit Sub
        clsDb.Connessione_DB = Me.ConnessioneDati
        ' blnNuovo is cleared before the insert runs, so any further save from this instance takes
        ' the update branch.
        If blnNuovo = True Then
            blnNuovo = False
            strSQL = "insert into DestinatarioFt (CodDestinatario,CodClienteInterno,IdPaese,IdCodice,CodiceFisc,Denominazione,Nome,Cognome,Titolo,CodEORI,Indirizzo,NumeroCivico,CAP,Comune,Provincia,Nazione) VALUES('" & Me.txtCodDestinatario.Text.Replace("'", "''") & _
                "','" & Me.txtCodInterno.Text.Replace("'", "''") & _
                "','" & Me.txtIdPaeseDest.Text.Replace("'", "''") & _
                "','" & Me.txtIdFiscDest.Text.Replace("'", "''") & "','" & Me.txtCodFiscDest.Text.Replace("'", "''") & "','" & Me.txtDenominazioneDest.Text.Replace("'", "''") & _
                "','" & Me.txtNomeDest.Text.Replace("'", "''") & "','" & Me.txtCognomeDest.Text.Replace("'", "''") & "','" & Me.txtTitoloDest.Text.Replace("'", "''") & _
                "','" & Me.txtCodEORIDest.Text.Replace("'", "''") & "','" & Me.txtSedeIndirizzoDest.Text.Replace("'", "''") & "','" & Me.txtSedeCivicoDest.Text.Replace("'", "''") & "','" & Me.txtSedeCapDest.Text.Replace("'", "''") & "','" & Me.txtSedeComuneDest.Text.Replace("'", "''") & "','" & Me.txtSedeProvDest.Text.Replace("'", "''") & "','" & Me.txtSedeNazioneDest.Text.Replace("'", "''") & "')"
        Else
            ' The row is matched by CodDestinatario, the one field that is left out of the SET
            ' list.
            strSQL = "Update DestinatarioFt set CodClienteInterno='" & Me.txtCodInterno.Text.Replace("'", "''") & _
                "',IdPaese='" & Me.txtIdPaeseDest.Text.Replace("'", "''") & _
                "',IdCodice='" & Me.txtIdFiscDest.Text.Replace("'", "''") & "',CodiceFisc='" & Me.txtCodFiscDest.Text.Replace("'", "''") & _
                "',Denominazione='" & Me.txtDenominazioneDest.Text.Replace("'", "''") & _
                "',Nome='" & Me.txtNomeDest.Text.Replace("'", "''") & "',Cognome='" & Me.txtCognomeDest.Text.Replace("'", "''") & _
                "',Titolo='" & Me.txtTitoloDest.Text.Replace("'", "''") & "',CodEORI='" & Me.txtCodEORIDest.Text.Replace("'", "''") & _
                "',Indirizzo='" & Me.txtSedeIndirizzoDest.Text.Replace("'", "''") & _
                "',NumeroCivico='" & Me.txtSedeCivicoDest.Text.Replace("'", "''") & "',CAP='" & Me.txtSedeCapDest.Text.Replace("'", "''") & _
                "',Comune='" & Me.txtSedeComuneDest.Text.Replace("'", "''") & "',Provincia='" & Me.txtSedeProvDest.Text.Replace("'", "''") & _
                "',Nazione='" & Me.txtSedeNazioneDest.Text.Replace("'", "''") & "' where CodDestinatario='" & Me.txtCodDestinatario.Text.Replace("'", "''") & "';"
        End If
        intRis = clsDb.ExecuteSQLNonQuery(New String() {strSQL})
        ' Copies the recipient into the cc_ columns of the Generali row and stores the sender
        ' fields and both progressives computed by RicavaId. Because these are saved, the next
        ' Load proposes values one higher.
        strSQL = "Update generali set dt_CodiceDestinatario='" & Me.txtCodDestinatario.Text.Replace("'", "''") & _
        "',cc_da_fi_IdPaese='" & Me.txtIdPaeseDest.Text.Replace("'", "''") & _
        "',cc_da_fi_IdCodice='" & Me.txtIdFiscDest.Text.Replace("'", "''") & "',cc_da_CodiceFiscale='" & Me.txtCodFiscDest.Text.Replace("'", "''") & _
         "',cc_da_a_Denominazione='" & Me.txtDenominazioneDest.Text.Replace("'", "''") & _
        "',cc_da_a_Nome='" & Me.txtNomeDest.Text.Replace("'", "''") & "',cc_da_a_Cognome='" & Me.txtCognomeDest.Text.Replace("'", "''") & _
        "',cc_da_a_Titolo='" & Me.txtTitoloDest.Text.Replace("'", "''") & "',cc_da_a_CodEORI='" & Me.txtCodEORIDest.Text.Replace("'", "''") & _
        "',cc_sede_Indirizzo='" & Me.txtSedeIndirizzoDest.Text.Replace("'", "''") & _
        "',cc_sede_NumeroCivico='" & Me.txtSedeCivicoDest.Text.Replace("'", "''") & "',cc_sede_CAP='" & Me.txtSedeCapDest.Text.Replace("'", "''") & _
        "',cc_sede_Comune='" & Me.txtSedeComuneDest.Text.Replace("'", "''") & "',cc_sede_Provincia='" & Me.txtSedeProvDest.Text.Replace("'", "''") & _
        "',cc_sede_Nazione='" & Me.txtSedeNazioneDest.Text.Replace("'", "''") & _
         "',dt_Tr_idPaese='" & Me.txtIdPaese.Text.Replace("'", "''") & "',dt_Tr_idCodice='" & Me.txtIdFiscaleTrx.Text.Replace("'", "''") & _
             "',dt_ProgressivoInvio='" & Me.txtProgInvio.Text.Replace("'", "''") & _
             "',dt_ct_Telefono='" & Me.txtTelTrasmittente.Text.Replace("'", "''") & "',dt_ct_Mail='" & Me.txtEmailTrasmittente.Text.Replace("'", "''") & _
            "',ProgressivoUnivocoFile='" & Me.txtProgressivoUnivoco.Text.Replace("'", "''") & _
            "' where id=" & strIdGenerali
        intRis = clsDb.ExecuteSQLNonQuery(New String() {strSQL})
        ' Only a positive result from the Generali update counts as success; zero or less shows
        ' the error and leaves _Risultato False.
        If intRis > 0 Then
            Me._Risultato = True
        Else
            MessageBox.Show("Operazione aggiornamento non andata a buon fine.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me._Risultato = False
        End If

        clsDb = Nothing
        ' Closing raises FormClosed, which disposes the form, on both the success and the failure
        ' path.
        Me.Close()
    End Sub
#Region "Metodi Privati"
    ''' <summary>
    ''' Checks run in order and stop at the first gap, putting focus on the field concerned. Either
    ''' the VAT id or the tax code is enough, and the name check passes if any one of Denominazione,
    ''' Nome or Cognome is filled.
    ''' </summary>
    Private Function ControlloDati() As Boolean
        If Me.txtCodDestinatario.TextLength = 0 Then
            MessageBox.Show("Codice destinatario mancante", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtCodDestinatario.Focus()
            Return False
        End If
        ' Uses And, not AndAlso, so both lengths are evaluated; it makes no difference here since
        ' the operands have no side effects.
        If Me.txtIdFiscDest.TextLength = 0 And Me.txtCodFiscDest.TextLength = 0 Then
            MessageBox.Show("Partita iva o codice fiscale destinatario mancante", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtIdFiscDest.Focus()
            Return False
        End If
        If Me.txtDenominazioneDest.TextLength = 0 And Me.txtCognomeDest.TextLength = 0 And Me.txtNomeDest.TextLength = 0 Then
            MessageBox.Show("Inserire la Denominazione o il nome e cognome del destinatario mancante", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtDenominazioneDest.Focus()
            Return False
        End If
        If Me.txtSedeIndirizzoDest.TextLength = 0 Then
            MessageBox.Show("Indirizzo destinatario mancante", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtSedeIndirizzoDest.Focus()
            Return False
        End If
        If Me.txtSedeComuneDest.TextLength = 0 Then
            MessageBox.Show("Comune destinatario mancante", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtSedeComuneDest.Focus()
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Reads every row of Generali by column position. With several rows, the last row's values
    ''' remain in the fields and in strIdGenerali. Columns 1 and 2 are read without a null check, so
    ''' a null there raises an exception into the Catch, and the fields after it stay as they were.
    ''' </summary>
    Private Sub RicavaId()
        Dim myConn As OleDbConnection = New OleDbConnection(Me.ConnessioneDati)
        Dim strCMD As String = "Select * from Generali"
        Try
            myConn.Open()
            Dim cmd As OleDbCommand = New OleDbCommand(strCMD, myConn)
            Dim reader As OleDbDataReader
            reader = cmd.ExecuteReader
            If reader.HasRows = False Then
                reader.Close()
                reader = Nothing
                cmd = Nothing
                Exit Sub
            End If
            Do While reader.Read()
                Me.strIdGenerali = reader.GetInt32(0).ToString
                Me.txtIdPaese.Text = reader.GetString(1)
                Me.txtIdFiscaleTrx.Text = reader.GetString(2)
                ' A null or non-numeric value gives 1, and a numeric "41" gives 42. The Integer
                ' reaches Text through VB's implicit conversion.
                If reader.IsDBNull(3) = True Then
                    Me.txtProgInvio.Text = 1
                Else
                    If IsNumeric(reader.GetString(3)) = True Then
                        Me.txtProgInvio.Text = CInt(reader.GetString(3)) + 1
                    Else
                        Me.txtProgInvio.Text = 1
                    End If
                End If
                Me.txtTelTrasmittente.Text = EscludiNull(reader, 6)
                Me.txtEmailTrasmittente.Text = EscludiNull(reader, 7)
                ' Column 73 is handled the same way and then padded to five digits: "00041"
                ' becomes 42 and then "00042". PadLeft only adds zeros, so 99999 becomes "100000"
                ' and is not cut.
                If reader.IsDBNull(73) = True Then
                    Me.txtProgressivoUnivoco.Text = "00001"
                Else
                    If IsNumeric(reader.GetString(73)) = True Then
                        Dim intPUnivoco As Integer = 0
                        intPUnivoco = CInt(reader.GetString(73)) + 1
                        Me.txtProgressivoUnivoco.Text = intPUnivoco.ToString
                        Me.txtProgressivoUnivoco.Text = Me.txtProgressivoUnivoco.Text.PadLeft(5, "0"c)
                    Else
                        Me.txtProgressivoUnivoco.Text = "00001"
                    End If
                End If
                ' Prefills the recipient from the values last stored in Generali. blnNuovo stays
                ' True here, so saving this prefilled recipient without a search issues an INSERT.
                Me.txtCodDestinatario.Text = EscludiNull(reader, 5)
                Me.txtIdPaeseDest.Text = EscludiNull(reader, 50)
                Me.txtIdFiscDest.Text = EscludiNull(reader, 51)
                Me.txtCodFiscDest.Text = EscludiNull(reader, 52)
                Me.txtDenominazioneDest.Text = EscludiNull(reader, 53)
                Me.txtNomeDest.Text = EscludiNull(reader, 54)
                Me.txtCognomeDest.Text = EscludiNull(reader, 55)
                Me.txtTitoloDest.Text = EscludiNull(reader, 56)
                Me.txtCodEORIDest.Text = EscludiNull(reader, 57)
                Me.txtSedeIndirizzoDest.Text = EscludiNull(reader, 58)
                Me.txtSedeCivicoDest.Text = EscludiNull(reader, 59)
                Me.txtSedeCapDest.Text = EscludiNull(reader, 60)
                Me.txtSedeComuneDest.Text = EscludiNull(reader, 61)
                Me.txtSedeProvDest.Text = EscludiNull(reader, 62)
                Me.txtSedeNazioneDest.Text = EscludiNull(reader, 63)
            Loop
            reader.Close()
            reader = Nothing
            cmd = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Crea fattura xml - frmDestinatario", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The Finally block closes the connection on both the normal and the exception path.
            myConn.Close()
            myConn = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Turns DBNull into an empty string. A non-null column must hold a string, or GetString
    ''' throws.
    ''' </summary>
    Private Function EscludiNull(ByVal r As OleDbDataReader, ByVal indice As Integer) As String
        If r.IsDBNull(indice) = True Then Return ""
        Return r.GetString(indice)
    End Function
#End Region

    Private Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        ' Shown before Close: under Mono a message box after the Close of this modal form, which
        ' disposes itself, ends at once and leaves ShowDialog waiting. _Risultato is still False, so
        ' the caller sees the operation as not completed.
        MessageBox.Show("Procedura interrotta dall'utente.", "Creazione fattura XML", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the form when Load has flagged it, which happens once the form is shown and
    ''' activated.
    ''' </summary>
    Private Sub frmDestinatario_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If blnChiudi = True Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each form instance serves one use, because closing it also disposes it.
    ''' </summary>
    Private Sub frmDestinatario_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Outcome for the caller: Load sets it to False and only Save can set it to True. Leaving
    ''' through cmdEsci or the Activated close keeps it False.
    ''' </summary>
    Private _Risultato As Boolean
    ReadOnly Property blnRisultato() As Boolean
        Get
            Return Me._Risultato
        End Get
    End Property

    ''' <summary>
    ''' Save is enabled only while a recipient code is present; ControlloDati checks it again
    ''' anyway.
    ''' </summary>
    Private Sub txtCodDestinatario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodDestinatario.TextChanged
        If Me.txtCodDestinatario.TextLength > 0 Then
            Me.cmdSalva.Enabled = True
        Else
            Me.cmdSalva.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the outcome before RicavaId, so a form that closes early reports failure. If no
    ''' Generali row was read, the form is flagged to close on activation.
    ''' </summary>
    Private Sub frmDestinatario_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me._Risultato = False
        RicavaId()
        If Me.strIdGenerali.Length = 0 Then
            MessageBox.Show("Prima di procedere con la creazione della fattura XML, bisogna inserire i dati generali dell'azienda.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            blnChiudi = True
        End If

    End Sub
End Class
