' Saves the header data shown on this form to the Generali table, and supports the form's input
' boxes. cmdSalva_Click reads every box and combo and escapes text values through SqlTesto. It
' then builds one INSERT when blnNuovo is set, or otherwise one UPDATE keyed by strIdGenerali.
' After a successful insert it clears blnNuovo and loads an id into strIdGenerali, so later saves
' from the same form run the UPDATE branch. The other handlers keep the capital box numeric, mask
' or clear the Albo date box, and fill the folder box that is saved with the rest.
Imports System.ComponentModel

Partial Friend Class frmDatiTesta
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Doubles each single quote so the value stays inside the quoted SQL literal it is placed in,
	''' for example O'Neil becomes O''Neil. A Nothing value, such as a combo with no selection,
	''' becomes an empty string and is saved as ''.
	''' </summary>
	Private Function SqlTesto(ByVal valore As Object) As String
		If valore Is Nothing Then Return ""
		Return valore.ToString().Replace("'", "''")
	End Function

	''' <summary>
	''' Builds exactly one SQL statement from the current contents of the form and runs it. The
	''' outcome is judged only by the integer that ExecuteSQLNonQuery returns.
	''' </summary>
	Private Sub cmdSalva_Click(sender As Object, e As EventArgs) Handles cmdSalva.Click
		' Salva i dati della testata contenuti nella maschera nel DB.
		Dim strSql As String = String.Empty
		Dim SqlAry() As String
		Dim objDB As New cOdbcDB()
		Dim intRecordAffected As Integer = 0

		' blnNuovo chooses between INSERT and UPDATE, and this handler sets it to False after the
		' first successful insert.
		If blnNuovo Then
			' comando di inserimento dati
			strSql = "insert into Generali (dt_Tr_IdPaese,dt_Tr_IdCodice,dt_ProgressivoInvio,dt_FormatoTrasmissione,dt_ct_Telefono, dt_ct_Mail,cp_da_if_IdPaese,"
			' The values appended below must follow this column list position by position, so a
			' new column has to be added at the same place in both parts.
			strSql += "cp_da_if_idCodice,cp_da_CodiceFiscale,cp_da_a_Denominazione,cp_da_a_Nome,cp_da_a_Cognome,cp_da_a_Titolo,cp_da_a_CodEORI,cp_da_AlboProfessionale,cp_da_ProvinciaAlbo,cp_da_NumeroIscrizioneAlbo,cp_da_DataIscrizioneAlbo,cp_da_RegimeFiscale,cp_sede_Indirizzo,cp_sede_NumeroCivico,cp_sede_CAP,cp_sede_Comune,cp_sede_Provincia,cp_sede_Nazione,cp_so_Indirizzo,cp_so_NumeroCivico,cp_so_CAP,"
			strSql += "cp_so_Comune,cp_so_Provincia,cp_so_Nazione,cp_rea_Ufficio,cp_rea_NumeroREA,cp_rea_CapitaleSociale,cp_rea_SocioUnico,cp_rea_StatoLiquidazione,cp_con_Telefono,cp_con_Fax,cp_con_Email,cp_RiferimentoAmministrazione,rf_da_fi_IdPaese,rf_da_fi_IdCodice,rf_da_CodiceFiscale,rf_da_a_Denominazione,rf_da_a_Nome,rf_da_a_Cognome,rf_da_a_Titolo,rf_da_a_CodEORI,ti_da_fi_IdPaese,ti_da_fi_IdCodice,"
			strSql += "ti_da_CodiceFiscale,ti_da_a_denominazione,ti_da_a_Nome,ti_da_a_Cognome,ti_da_a_Titolo,ti_da_a_CodEORI,SoggettoEmittente,ProgressivoUnivocoFile,CartellaFileXml) VALUES('" & SqlTesto(txtIdPaese.Text) & "','" & SqlTesto(txtIdFiscaleTrx.Text) & "','" & SqlTesto(txtProgInvio.Text) & "','" & SqlTesto(txtFormato.Text) & "','" & SqlTesto(txtTelTrasmittente.Text) & "','" & SqlTesto(txtEmailTrasmittente.Text) & "','"
			' CDate reads the date in the current culture's order; a box with no date is saved as
			' Null. The # signs are copied as literals and "/" becomes the culture's date
			' separator, giving an Access-style month/day literal. With a day-first culture,
			' 05/03/2020 becomes #03/05/2020#.
			strSql += SqlTesto(txtIdPaeseCedente.Text) & "','" & SqlTesto(txtIdFiscCedente.Text) & "','" & SqlTesto(txtCodFiscCedente.Text) & "','" & SqlTesto(txtDenominazioneCedente.Text) & "','" & SqlTesto(txtNomeCedente.Text) & "','" & SqlTesto(txtCognomeCedente.Text) & "','" & SqlTesto(txtTitoloCedente.Text) & "','" & SqlTesto(txtCodEORICedente.Text) & "','" & SqlTesto(txtAlboCedente.Text) & "','" & SqlTesto(txtProvAlboCede.Text) & "','" & SqlTesto(txtNrAlboCede.Text) & "'," & If(IsDate(txtDataAlboCede.Text), CDate(txtDataAlboCede.Text).ToString("#MM/dd/yyyy#"), "Null") & ",'" & SqlTesto(cmbRegimeFiscale.SelectedValue) & "','" & SqlTesto(txtSedeIndirizzoCede.Text) & "','"
			' The capital is written unquoted as a number. Any numeric text has its comma changed
			' to a point, so 1500,00 becomes 1500.00, and any non-numeric text is written as 0.
			strSql += SqlTesto(txtSedeCivicoCede.Text) & "','" & SqlTesto(txtSedeCapCede.Text) & "','" & SqlTesto(txtSedeComuneCede.Text) & "','" & SqlTesto(txtSedeProvCede.Text) & "','" & SqlTesto(txtSedeNazioneCede.Text) & "','" & SqlTesto(txtStabileIndirizzoCede.Text) & "','" & SqlTesto(txtStabileCivicoCede.Text) & "','" & SqlTesto(txtStabileCapCede.Text) & "','" & SqlTesto(txtStabileComuneCede.Text) & "','" & SqlTesto(txtStabileProvCede.Text) & "','" & SqlTesto(txtStabileNazioneCede.Text) & "','" & SqlTesto(txtReaUfficioCede.Text) & "','" & SqlTesto(txtReaNumCede.Text) & "'," & IIf(IsNumeric(txtReaCapitaleCEDE.Text), txtReaCapitaleCEDE.Text.Replace(",", "."), 0) & ",'" & SqlTesto(cmbReaSocioUnicoCede.SelectedValue) & "','" & SqlTesto(cmbReaLiquidazioneCede.SelectedValue) & "','" & SqlTesto(txtTelCedente.Text) & "','" & SqlTesto(txtFaxCedente.Text) & "','" & SqlTesto(txtEmailCedente.Text) & "','" & SqlTesto(txtRifAmmCede.Text) & "','"
			strSql += SqlTesto(txtIdPaeseRLegale.Text) & "','" & SqlTesto(txtIdFiscaleRLegale.Text) & "','" & SqlTesto(txtCodFiscRLegale.Text) & "','" & SqlTesto(txtDenominazioneRLegale.Text) & "','" & SqlTesto(txtNomeRLegale.Text) & "','" & SqlTesto(txtCognomeRLegale.Text) & "','" & SqlTesto(txtTitoloRLegale.Text) & "','" & SqlTesto(txtEoriLegale.Text) & "','" & SqlTesto(txtIdPaeseInterm.Text) & "','" & SqlTesto(txtIdFiscaleIntermed.Text) & "','"
			strSql += SqlTesto(txtCodFiscIntermed.Text) & "','" & SqlTesto(txtDenominazioneInterm.Text) & "','" & SqlTesto(txtNomeIntermed.Text) & "','" & SqlTesto(txtCognomeInterm.Text) & "','" & SqlTesto(txtTitoloInterm.Text) & "','" & SqlTesto(txtEoriInterm.Text) & "','" & SqlTesto(cmbSoggettoEmittente.SelectedValue) & "','" & SqlTesto(txtProgressivoUnivoco.Text) & "','" & SqlTesto(txtCartellaFile.Text) & "')"
			Debug.Print(strSql)
			SqlAry = New String() {strSql}
		Else
			' comando modifica dati
			strSql = "Update generali set dt_Tr_IdPaese='" & SqlTesto(txtIdPaese.Text) & "',dt_Tr_IdCodice='" & SqlTesto(txtIdFiscaleTrx.Text) & "',dt_ProgressivoInvio='" & SqlTesto(txtProgInvio.Text) & "',dt_FormatoTrasmissione='" & SqlTesto(txtFormato.Text) & "',dt_ct_Telefono='" & SqlTesto(txtTelTrasmittente.Text) & "',dt_ct_Mail='" & SqlTesto(txtEmailTrasmittente.Text) & "',cp_da_if_IdPaese='"
			strSql += SqlTesto(txtIdPaeseCedente.Text) & "',cp_da_if_IdCodice='" & SqlTesto(txtIdFiscCedente.Text) & "',cp_da_CodiceFiscale='" & SqlTesto(txtCodFiscCedente.Text) & "',cp_da_a_Denominazione='" & SqlTesto(txtDenominazioneCedente.Text) & "',cp_da_a_Nome='" & SqlTesto(txtNomeCedente.Text) & "',cp_da_a_Cognome='" & SqlTesto(txtCognomeCedente.Text) & "',cp_da_a_Titolo='" & SqlTesto(txtTitoloCedente.Text) & "',cp_da_a_CodEORI='" & SqlTesto(txtCodEORICedente.Text) & "',cp_da_Alboprofessionale='" & SqlTesto(txtAlboCedente.Text) & "',"
			' The same unquoted date literal, or Null, as in the insert, so the same culture and
			' empty-box rules apply.
			strSql += "cp_da_ProvinciaAlbo='" & SqlTesto(txtProvAlboCede.Text) & "',cp_da_NumeroIscrizioneAlbo='" & SqlTesto(txtNrAlboCede.Text) & "',cp_da_DataIscrizioneAlbo=" & If(IsDate(txtDataAlboCede.Text), CDate(txtDataAlboCede.Text).ToString("#MM/dd/yyyy#"), "Null") & ",cp_da_RegimeFiscale='" & SqlTesto(cmbRegimeFiscale.SelectedValue) & "',cp_sede_Indirizzo='" & SqlTesto(txtSedeIndirizzoCede.Text) & "',cp_sede_NumeroCivico='" & SqlTesto(txtSedeCivicoCede.Text) & "',"
			' The capital uses the same numeric rule as the insert: a comma becomes a point, and
			' non-numeric text becomes 0.
			strSql += "cp_sede_CAP='" & SqlTesto(txtSedeCapCede.Text) & "',cp_sede_Comune='" & SqlTesto(txtSedeComuneCede.Text) & "',cp_sede_Provincia='" & SqlTesto(txtSedeProvCede.Text) & "',cp_sede_Nazione='" & SqlTesto(txtSedeNazioneCede.Text) & "',cp_so_indirizzo='" & SqlTesto(txtStabileIndirizzoCede.Text) & "',cp_so_NumeroCivico='" & SqlTesto(txtStabileCivicoCede.Text) & "',cp_so_CAP='" & SqlTesto(txtStabileCapCede.Text) & "',cp_so_Comune='" & _
				SqlTesto(txtStabileComuneCede.Text) & "',cp_so_Provincia='" & SqlTesto(txtStabileProvCede.Text) & "',cp_so_Nazione='" & SqlTesto(txtStabileNazioneCede.Text) & "',cp_rea_Ufficio='" & SqlTesto(txtReaUfficioCede.Text) & "',cp_rea_NumeroREA='" & SqlTesto(txtReaNumCede.Text) & "',cp_rea_CapitaleSociale=" & IIf(IsNumeric(txtReaCapitaleCEDE.Text), txtReaCapitaleCEDE.Text.Replace(",", "."), 0) & ",cp_rea_SocioUnico='" & SqlTesto(cmbReaSocioUnicoCede.SelectedValue) & "',"
			strSql += "cp_rea_StatoLiquidazione='" & SqlTesto(cmbReaLiquidazioneCede.SelectedValue) & "',cp_con_Telefono='" & SqlTesto(txtTelCedente.Text) & "',cp_con_Fax='" & SqlTesto(txtFaxCedente.Text) & "',cp_con_Email='" & SqlTesto(txtEmailCedente.Text) & "',cp_RiferimentoAmministrazione='" & SqlTesto(txtRifAmmCede.Text) & "',rf_da_fi_IdPaese='" & SqlTesto(txtIdPaeseRLegale.Text) & "',rf_da_fi_IdCodice='" & SqlTesto(txtIdFiscaleRLegale.Text) & "',rf_da_CodiceFiscale='" & SqlTesto(txtCodFiscRLegale.Text) & "',"
			strSql += "rf_da_a_Denominazione='" & SqlTesto(txtDenominazioneRLegale.Text) & "',rf_da_a_Nome='" & SqlTesto(txtNomeRLegale.Text) & "',rf_da_a_Cognome='" & SqlTesto(txtCognomeRLegale.Text) & "',rf_da_a_Titolo='" & SqlTesto(txtTitoloRLegale.Text) & "',rf_da_a_CodEORI='" & SqlTesto(txtEoriLegale.Text) & "',ti_da_fi_idPaese='" & SqlTesto(txtIdPaeseInterm.Text) & "',ti_da_fi_idCodice='" & SqlTesto(txtIdFiscaleIntermed.Text) & "',ti_da_CodiceFiscale='" & SqlTesto(txtCodFiscIntermed.Text) & "',"
			' strIdGenerali is concatenated without quotes, so it must hold the numeric id of the
			' row to change. When no row has that id, nothing is updated and the error message is
			' shown.
			strSql += "ti_da_a_Denominazione='" & SqlTesto(txtDenominazioneInterm.Text) & "',ti_da_a_Nome='" & SqlTesto(txtNomeIntermed.Text) & "',ti_da_a_Cognome='" & SqlTesto(txtCognomeInterm.Text) & "',ti_da_a_Titolo='" & SqlTesto(txtTitoloInterm.Text) & "',ti_da_a_CodEORI='" & SqlTesto(txtEoriInterm.Text) & "',SoggettoEmittente='" & SqlTesto(cmbSoggettoEmittente.SelectedValue) & "',ProgressivoUnivocoFile='" & SqlTesto(txtProgressivoUnivoco.Text) & "',CartellaFileXml='" & SqlTesto(txtCartellaFile.Text) & "' where id=" & strIdGenerali & ";"
			Debug.Print(strSql)
			SqlAry = New String() {strSql}
		End If

		' ConnessioneDB is shared with the rest of the class and is handed to the helper before
		' every execution.
		objDB.Connessione_DB = ConnessioneDB
		' The statement travels as a one-element array because ExecuteSQLNonQuery takes an array
		' of statements.
		intRecordAffected = objDB.ExecuteSQLNonQuery(SqlAry)

		' A count of zero means the insert added nothing or the UPDATE matched no row, and both
		' cases lead to the error message.
		If intRecordAffected > 0 Then
			If blnNuovo Then
				' The row just inserted is the one that a later save of this form updates.
				blnNuovo = False
				' The new row's id is taken as the largest id in Generali.
				objDB.stringaSQL = "select max(id) from Generali"
				' Takes the first column of the first row that ElencoDati returns, and stores it
				' as text for the WHERE clause of later updates.
				strIdGenerali = CType(objDB.ElencoDati()(0), String())(0)
			End If
			MessageBox.Show("Dati Aggiornati correttamente.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
		Else
			MessageBox.Show("Operazione aggiornamento non andata a buon fine.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If
		objDB = Nothing
	End Sub

	Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
		Close()
	End Sub

	''' <summary>
	''' Only letters are rejected. Digits, separators, signs and control keys such as Backspace get
	''' through, and Validating then handles whatever non-numeric text remains.
	''' </summary>
	Private Sub CampoTestoNumerico_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtReaCapitaleCEDE.KeyPress
		' controllo caratteri digitati dall'utente
		If Char.IsLetter(e.KeyChar) Then
			e.Handled = True
		Else
			e.Handled = False
		End If
	End Sub

	Private Sub CampoTestoNumerico_Validating(sender As Object, e As CancelEventArgs) Handles txtReaCapitaleCEDE.Validating
		' controllo della formattazione del dato
		Dim dblCapSoc As Double
		' sender is late-bound here, so Text is resolved at run time on the capital box.
		If IsNumeric(sender.Text) Then
			' A positive value is rewritten with two decimals in the current culture, so 1500
			' becomes 1500,00 under Italian settings. Zero or a negative number is left as typed.
			If CDbl(sender.text) > 0 Then
				sender.text = CDbl(sender.text).ToString("F2")
			End If
		Else
			' Non-numeric text, including an empty box, is replaced by zero with two decimals.
			dblCapSoc = 0
			sender.Text = dblCapSoc.ToString("F2")
		End If
	End Sub

	Private Sub cmdSfoglia_Click(sender As Object, e As EventArgs) Handles cmdSfoglia.Click
		' The browse dialog starts from the desktop.
		dialogCartelle.RootFolder = Environment.SpecialFolder.DesktopDirectory
		' On cancel the box keeps its folder. The trailing backslash is removed, so a drive root
		' such as C:\ is stored as C:.
		If dialogCartelle.ShowDialog() = DialogResult.OK Then txtCartellaFile.Text = dialogCartelle.SelectedPath.TrimEnd("\"c)
	End Sub

	Private Sub txtDataAlboCede_GotFocus(sender As Object, e As EventArgs) Handles txtDataAlboCede.GotFocus
		' The mask is applied on entry so that only digits can be typed into the dd/mm/yyyy slots.
		sender.Mask = "##/##/####"
	End Sub

	Private Sub txtDataAlboCede_LostFocus(sender As Object, e As EventArgs) Handles txtDataAlboCede.LostFocus
		' This handler is wired only to txtDataAlboCede, so the check always holds.
		If sender.Equals(txtDataAlboCede) Then
			' An incomplete or impossible date is wiped. Removing the mask as well leaves the box
			' truly empty, so at save time IsDate fails and the column is written as Null.
			If Not IsDate(sender.text) Then
				sender.Mask = ""
				sender.Text = ""
			End If
		End If
	End Sub
End Class
