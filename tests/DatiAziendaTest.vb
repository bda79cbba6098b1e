''' <summary>
''' Company data: cFattXelettr.ApriFormDati and frmDatiTesta on Generali.
''' </summary>
Public Class DatiAziendaTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes the test class instance after each test, so ChiudiTutto runs once at the end
    ''' of every test, whether it passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ChiudiTutto()
    End Sub

    Private Shared Function CaselleDi(ByVal frm As Form) As List(Of TextBox)
        ' Takes the TextBoxes that Controlli returns and sorts them by name, so index i points to
        ' the same box on both openings of the form. The capital box is left out because leaving
        ' it rewrites its text with two decimals (see the capital test), so it is checked on its
        ' own.
        Return Controlli(frm).OfType(Of TextBox).Where(Function(t) t.Name <> "txtReaCapitaleCEDE").OrderBy(Function(t) t.Name).ToList
    End Function

    ''' <summary>
    ''' Fills each box from CaselleDi with a distinct value, saves, reopens on the same database and
    ''' checks every value came back, then saves a second time over the row already there.
    ''' </summary>
    <Fact>
    Public Sub SalvaERileggeIDatiDiTutteLeSchede()
        Dim connessione As String = NuovoDb()
        Dim frm As frmDatiTesta = ApriDatiAzienda(connessione)
        Assert.Equal(4, frm.tabSchede.TabPages.Count)
        Assert.Equal(18, frm.cmbRegimeFiscale.Items.Count)
        Assert.Equal("RF01", frm.cmbRegimeFiscale.SelectedValue)
        ' On a new database the three optional combos start with an empty value, while the tax
        ' regime starts on its first code.
        Assert.Equal({"", "", ""}, {frm.cmbReaSocioUnicoCede.SelectedValue, frm.cmbReaLiquidazioneCede.SelectedValue, frm.cmbSoggettoEmittente.SelectedValue})
        Dim caselle = CaselleDi(frm)
        For i As Integer = 0 To caselle.Count - 1
            ' Two letters come from the index: i = 0 gives "AA", i = 1 "AB", i = 27 "BB", so the
            ' values stay distinct for up to 676 boxes.
            caselle(i).Text = Chr(65 + i \ 26) & Chr(65 + i Mod 26)
        Next
        frm.txtDataAlboCede.Text = "25/12/2020"
        frm.txtReaCapitaleCEDE.Text = "1500"
        frm.cmbRegimeFiscale.SelectedValue = "RF02"
        frm.cmbReaSocioUnicoCede.SelectedValue = "SU"
        frm.cmbReaLiquidazioneCede.SelectedValue = "LN"
        frm.cmbSoggettoEmittente.SelectedValue = "TZ"
        ' Messaggi is shared, so it is emptied before the save whose single confirmation is
        ' checked below.
        Messaggi.Clear()
        Using New Risposte(AddressOf Messaggio)
            frm.cmdSalva.PerformClick()
        End Using
        frm.cmdExit.PerformClick()
        Assert.Equal({"Dati Aggiornati correttamente."}, Messaggi)

        frm = ApriDatiAzienda(connessione)
        caselle = CaselleDi(frm)
        For i As Integer = 0 To caselle.Count - 1
            ' Both sides carry the box name, so a failure reports which box lost its value and not
            ' just two letters.
            Assert.Equal(caselle(i).Name & "=" & Chr(65 + i \ 26) & Chr(65 + i Mod 26), caselle(i).Name & "=" & caselle(i).Text)
        Next
        Assert.Equal("25/12/2020", frm.txtDataAlboCede.Text)
        ' The "1500" typed before the save is read back as "1500,00", the two-decimal form with a
        ' comma.
        Assert.Equal("1500,00", frm.txtReaCapitaleCEDE.Text)
        Assert.Equal({"RF02", "SU", "LN", "TZ"}, {frm.cmbRegimeFiscale.SelectedValue, frm.cmbReaSocioUnicoCede.SelectedValue, frm.cmbReaLiquidazioneCede.SelectedValue, frm.cmbSoggettoEmittente.SelectedValue})

        frm.txtDenominazioneCedente.Text = "NUOVA SRL"
        Using New Risposte(AddressOf Messaggio)
            frm.cmdSalva.PerformClick()
        End Using
        frm.cmdExit.PerformClick()
        ' Reading the table directly shows the second save updated the single Generali row; Single
        ' fails on zero rows or on two.
        Dim righe = Leggi(connessione, "select cp_da_a_Denominazione from Generali")
        Assert.Equal("NUOVA SRL", righe.Single()(0))
    End Sub

    <Fact>
    Public Sub SenzaDataDiIscrizioneSalvaERileggeTutto()
        Dim connessione As String = NuovoDb()
        Dim riletti As String()
        Messaggi.Clear()
        ' Two message handlers: one for the save confirmation, one for the message raised when the
        ' load meets the Null written below.
        Using New Risposte(AddressOf Messaggio, AddressOf Messaggio)
            Dim frm As frmDatiTesta = ApriDatiAzienda(connessione)
            frm.txtDenominazioneCedente.Text = "ACME SRL"
            frm.txtCartellaFile.Text = "/tmp"
            frm.cmdSalva.PerformClick()
            frm.cmdExit.PerformClick()
            frm = ApriDatiAzienda(connessione)
            riletti = {frm.txtDataAlboCede.Text, frm.txtCartellaFile.Text}
            frm.Close()
            ' A Null that the calling program left in a text column stops the load, and the user
            ' is told.
            Esegui(connessione, "update Generali set cp_da_a_Titolo = Null")
            ApriDatiAzienda(connessione)
        End Using
        Assert.Equal({"", "/tmp"}, riletti)
        ' An empty date is stored as an empty string, not as Null.
        Assert.Equal({""}, Leggi(connessione, "select cp_da_DataIscrizioneAlbo from Generali").Single)
        ' Only the first message's text is fixed; the second, about the Null, only has to appear.
        Assert.Equal(2, Messaggi.Count)
        Assert.Equal("Dati Aggiornati correttamente.", Messaggi(0))
    End Sub

    ''' <summary>
    ''' Moves the focus from one box to another, as the user's Tab would.
    ''' </summary>
    Private Shared Sub Esci(ByVal casella As Control, ByVal verso As Control)
        ' DoEvents after each focus change lets the first box's leave handling run before the
        ' caller checks its text; without it the rewrite might not have happened yet.
        casella.Focus()
        Application.DoEvents()
        verso.Focus()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub IlCapitaleSocialeSiRiscriveConDueDecimaliOZero()
        Dim frm As frmDatiTesta = ApriDatiAzienda(NuovoDb())
        ' Each pair is the typed text and the text expected after leaving: "abc" is not a number
        ' and becomes "0,00", "1500" gains ",00", "1234,5" gains its second decimal, and "-5" is
        ' kept as typed.
        For Each caso In {({"abc", "0,00"}), ({"1500", "1500,00"}), ({"1234,5", "1234,50"}), ({"-5", "-5"})}
            frm.txtReaCapitaleCEDE.Text = caso(0)
            Esci(frm.txtReaCapitaleCEDE, frm.txtReaNumCede)
            Assert.Equal(caso(1), frm.txtReaCapitaleCEDE.Text)
        Next
    End Sub

    <Fact>
    Public Sub LaDataDiIscrizioneSiSvuotaSeNonEUnaData()
        Dim frm As frmDatiTesta = ApriDatiAzienda(NuovoDb())
        frm.txtDataAlboCede.Focus()
        Application.DoEvents()
        ' The mask is checked after the box gets focus and events have run.
        Assert.Equal("##/##/####", frm.txtDataAlboCede.Mask)
        ' 31 February does not exist, so the box is emptied on leaving, while 28 February of the
        ' same year is kept as typed.
        frm.txtDataAlboCede.Text = "31/02/2020"
        Esci(frm.txtDataAlboCede, frm.txtNrAlboCede)
        Assert.Equal("", frm.txtDataAlboCede.Text)
        frm.txtDataAlboCede.Focus()
        Application.DoEvents()
        frm.txtDataAlboCede.Text = "28/02/2020"
        Esci(frm.txtDataAlboCede, frm.txtNrAlboCede)
        Assert.Equal("28/02/2020", frm.txtDataAlboCede.Text)
    End Sub

End Class
