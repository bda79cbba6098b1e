' Loads the settings record of the Generali table into the form's controls when the form opens.
' The load handler first fills the four combo boxes through cFtaElettronica.Modulo.PopolaCmbBox,
' so that the codes read later can be matched through SelectedValue. It then opens an OleDb
' connection from ConnessioneDB and copies each column into a control by its ordinal position. A
' row sets strIdGenerali and clears blnNuovo; an empty table leaves both untouched.
Imports System.Data.OleDb
Imports System.Text

Partial Class frmDatiTesta
    Inherits System.Windows.Forms.Form


    Private Sub frmDatiTesta_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing here also releases a form shown with ShowDialog, which closing alone does not
        ' dispose, so this instance cannot be shown again afterwards.
        Me.Dispose()

    End Sub

    Private Sub frmDatiTesta_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The connection string is read once at load, so ConnessioneDB must be set before the form
        ' is shown.
        Dim myOleConnection As New OleDbConnection(ConnessioneDB)
        ' Select * returns the columns in table order, and every read below depends on that order:
        ' adding or moving a column in Generali shifts all later fields.
        Dim strSQL As String = "Select * from Generali"


        'popola le Combo
        Call cFtaElettronica.Modulo.PopolaCmbBox(cmbReaLiquidazioneCede)
        Call cFtaElettronica.Modulo.PopolaCmbBox(cmbReaSocioUnicoCede)
        Call cFtaElettronica.Modulo.PopolaCmbBox(cmbSoggettoEmittente)
        Call cFtaElettronica.Modulo.PopolaCmbBox(cmbRegimeFiscale)


        Try
            myOleConnection.Open()


            Dim cmdCollection As New OleDbCommand(strSQL, myOleConnection)
            Dim myReader As OleDbDataReader = cmdCollection.ExecuteReader()

            ' With no rows the controls keep their defaults and blnNuovo is not cleared, while
            ' Finally still closes the connection.
            If Not myReader.HasRows Then
                myReader.Close()
                myReader = Nothing
                cmdCollection = Nothing
                Exit Sub
            End If

            ' If the table holds more than one row, each row overwrites the controls in turn, so
            ' the last row read is the one shown.
            While myReader.Read

                blnNuovo = False
                With myReader
                    ' Column 0 must be an integer column or GetInt32 throws. The id is kept as
                    ' text.
                    Me.strIdGenerali = .GetInt32(0).ToString
                    '--- carico la TextBox Id Paese
                    txtIdPaese.Text = .GetString(1)

                    '--- carico la TextBox partita IVA Trx 
                    txtIdFiscaleTrx.Text = .GetString(2)

                    '--- carico la TextBox Progressivo Invio
                    txtProgInvio.Text = .GetString(3)
                    txtFormato.Text = .GetString(4)
                    ' Column 5 is not loaded into any control.
                    txtTelTrasmittente.Text = .GetString(6)
                    txtEmailTrasmittente.Text = .GetString(7)

                    txtIdPaeseCedente.Text = .GetString(8)
                    txtIdFiscCedente.Text = .GetString(9)
                    txtCodFiscCedente.Text = .GetString(10)
                    txtDenominazioneCedente.Text = .GetString(11)
                    txtNomeCedente.Text = .GetString(12)
                    txtCognomeCedente.Text = .GetString(13)
                    txtTitoloCedente.Text = .GetString(14)
                    txtCodEORICedente.Text = .GetString(15)
                    txtAlboCedente.Text = .GetString(16)
                    txtProvAlboCede.Text = .GetString(17)
                    txtNrAlboCede.Text = .GetString(18)
                    ' The date is turned into text implicitly and must fit the mask of
                    ' txtDataAlboCede, or the masked box rejects characters. A date saved empty
                    ' is Null and leaves the box blank.
                    If Not .IsDBNull(19) Then txtDataAlboCede.Text = .GetDateTime(19)
                    ' The code read here is selected only if it matches a value that PopolaCmbBox
                    ' put into the list, which is why the combos are filled before the read.
                    cmbRegimeFiscale.SelectedValue = .GetString(20)
                    txtSedeIndirizzoCede.Text = .GetString(21)
                    txtSedeCivicoCede.Text = .GetString(22)
                    txtSedeCapCede.Text = .GetString(23)
                    txtSedeComuneCede.Text = .GetString(24)
                    txtSedeProvCede.Text = .GetString(25)
                    txtSedeNazioneCede.Text = .GetString(26)
                    txtStabileIndirizzoCede.Text = .GetString(27)
                    txtStabileCivicoCede.Text = .GetString(28)
                    txtStabileCapCede.Text = .GetString(29)
                    txtStabileComuneCede.Text = .GetString(30)
                    txtStabileProvCede.Text = .GetString(31)
                    txtStabileNazioneCede.Text = .GetString(32)
                    txtReaUfficioCede.Text = .GetString(33)
                    txtReaNumCede.Text = .GetString(34)
                    ' GetFloat needs a single-precision column. "F2" always shows two decimals
                    ' with the current culture's separator, so 15000 becomes 15000.00, or 15000,00
                    ' under Italian settings.
                    txtReaCapitaleCEDE.Text = .GetFloat(35).ToString("F2")
                    cmbReaSocioUnicoCede.SelectedValue = .GetString(36)
                    cmbReaLiquidazioneCede.SelectedValue = .GetString(37)
                    txtTelCedente.Text = .GetString(38)
                    txtFaxCedente.Text = .GetString(39)
                    txtEmailCedente.Text = .GetString(40)
                    txtRifAmmCede.Text = .GetString(41)

                    txtIdPaeseRLegale.Text = .GetString(42)
                    txtIdFiscaleRLegale.Text = .GetString(43)
                    txtCodFiscRLegale.Text = .GetString(44)
                    txtDenominazioneRLegale.Text = .GetString(45)
                    txtNomeRLegale.Text = .GetString(46)
                    txtCognomeRLegale.Text = .GetString(47)
                    txtTitoloRLegale.Text = .GetString(48)
                    txtEoriLegale.Text = .GetString(49)

                    ' Columns 50 to 63 are skipped and are not shown on this form.
                    txtIdPaeseInterm.Text = .GetString(64)
                    txtIdFiscaleIntermed.Text = .GetString(65)
                    txtCodFiscIntermed.Text = .GetString(66)
                    txtDenominazioneInterm.Text = .GetString(67)
                    txtNomeIntermed.Text = .GetString(68)
                    txtCognomeInterm.Text = .GetString(69)
                    txtTitoloInterm.Text = .GetString(70)
                    txtEoriInterm.Text = .GetString(71)
                    cmbSoggettoEmittente.SelectedValue = .GetString(72)
                    txtProgressivoUnivoco.Text = .GetString(73)


                    '---- carico la cartella di selezione dei dettagli di IVA
                    txtCartellaFile.Text = .GetString(74)

                End With
            End While

            ' The reader is closed before Finally closes its connection.
            myReader.Close()

            myReader = Nothing

            cmdCollection = Nothing
        Catch ex As Exception
            ' Any exception, such as a DBNull column hitting GetString, stops filling at that
            ' field. Later fields keep their previous values, and the message is shown so that the
            ' user knows the data on screen is incomplete.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally runs on the early Exit Sub, on normal completion and after a caught
            ' exception, so the connection is closed on every path.
            myOleConnection.Close()
            myOleConnection = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Holds the connection string that the load handler opens. Callers set it before the form
    ''' loads.
    ''' </summary>
    Property ConnessioneDB() As String
        Get
            Return _Connessione
        End Get
        Set(ByVal value As String)
            _Connessione = value
        End Set
    End Property

End Class
