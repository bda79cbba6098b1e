Partial Class frmDatiTesta
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatiTesta))
        Me.tabSchede = New System.Windows.Forms.TabControl()
        Me.tSchedaCedente = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbReaLiquidazioneCede = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbReaSocioUnicoCede = New System.Windows.Forms.ComboBox()
        Me.txtReaUfficioCede = New System.Windows.Forms.TextBox()
        Me.txtReaCapitaleCEDE = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtReaNumCede = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtStabileNazioneCede = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtStabileProvCede = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtStabileCapCede = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtStabileComuneCede = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtStabileCivicoCede = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtStabileIndirizzoCede = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.gboxSedeCede = New System.Windows.Forms.GroupBox()
        Me.txtSedeNazioneCede = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtSedeProvCede = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtSedeCapCede = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSedeComuneCede = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtSedeCivicoCede = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtSedeIndirizzoCede = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.gboxAnagraficaCedente = New System.Windows.Forms.GroupBox()
        Me.txtDataAlboCede = New System.Windows.Forms.MaskedTextBox()
        Me.cmbRegimeFiscale = New System.Windows.Forms.ComboBox()
        Me.txtRifAmmCede = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtAlboCedente = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtProvAlboCede = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNrAlboCede = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTelCedente = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFaxCedente = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtEmailCedente = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNomeCedente = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCognomeCedente = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCodEORICedente = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTitoloCedente = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDenominazioneCedente = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodFiscCedente = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIdFiscCedente = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIdPaeseCedente = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tSchedaRappLegale = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtNomeRLegale = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtCognomeRLegale = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtEoriLegale = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtTitoloRLegale = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtDenominazioneRLegale = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtCodFiscRLegale = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtIdFiscaleRLegale = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtIdPaeseRLegale = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.tSchedaTerzoInterm = New System.Windows.Forms.TabPage()
        Me.cmbSoggettoEmittente = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNomeIntermed = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCognomeInterm = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtEoriInterm = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtTitoloInterm = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtDenominazioneInterm = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtCodFiscIntermed = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtIdFiscaleIntermed = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtIdPaeseInterm = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tSchedaTrasmissione = New System.Windows.Forms.TabPage()
        Me.cmdSfoglia = New System.Windows.Forms.Button()
        Me.txtCartellaFile = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtProgressivoUnivoco = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtFormato = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtProgInvio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.gboxTrasmittente = New System.Windows.Forms.GroupBox()
        Me.txtEmailTrasmittente = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTelTrasmittente = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIdFiscaleTrx = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtIdPaese = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSalva = New System.Windows.Forms.Button()
        Me.dialogCartelle = New System.Windows.Forms.FolderBrowserDialog()
        Me.tabSchede.SuspendLayout()
        Me.tSchedaCedente.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gboxSedeCede.SuspendLayout()
        Me.gboxAnagraficaCedente.SuspendLayout()
        Me.tSchedaRappLegale.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tSchedaTerzoInterm.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tSchedaTrasmissione.SuspendLayout()
        Me.gboxTrasmittente.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabSchede
        '
        Me.tabSchede.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabSchede.Controls.Add(Me.tSchedaCedente)
        Me.tabSchede.Controls.Add(Me.tSchedaRappLegale)
        Me.tabSchede.Controls.Add(Me.tSchedaTerzoInterm)
        Me.tabSchede.Controls.Add(Me.tSchedaTrasmissione)
        Me.tabSchede.Location = New System.Drawing.Point(12, 12)
        Me.tabSchede.Name = "tabSchede"
        Me.tabSchede.SelectedIndex = 0
        Me.tabSchede.Size = New System.Drawing.Size(721, 524)
        Me.tabSchede.TabIndex = 0
        '
        'tSchedaCedente
        '
        Me.tSchedaCedente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tSchedaCedente.Controls.Add(Me.GroupBox2)
        Me.tSchedaCedente.Controls.Add(Me.GroupBox1)
        Me.tSchedaCedente.Controls.Add(Me.gboxSedeCede)
        Me.tSchedaCedente.Controls.Add(Me.gboxAnagraficaCedente)
        Me.tSchedaCedente.Location = New System.Drawing.Point(4, 25)
        Me.tSchedaCedente.Name = "tSchedaCedente"
        Me.tSchedaCedente.Padding = New System.Windows.Forms.Padding(3)
        Me.tSchedaCedente.Size = New System.Drawing.Size(713, 495)
        Me.tSchedaCedente.TabIndex = 1
        Me.tSchedaCedente.Text = "Cedente - Prestatore"
        Me.tSchedaCedente.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbReaLiquidazioneCede)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.cmbReaSocioUnicoCede)
        Me.GroupBox2.Controls.Add(Me.txtReaUfficioCede)
        Me.GroupBox2.Controls.Add(Me.txtReaCapitaleCEDE)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.txtReaNumCede)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 405)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(698, 80)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Iscrizione REA"
        Me.ToolTip.SetToolTip(Me.GroupBox2, "blocco da valorizzare nei casi di società iscritte nel registro delle imprese ai s" & _
        "ensi dell'art. 2250 del codice civile")
        '
        'cmbReaLiquidazioneCede
        '
        Me.cmbReaLiquidazioneCede.FormattingEnabled = True
        Me.cmbReaLiquidazioneCede.Location = New System.Drawing.Point(368, 48)
        Me.cmbReaLiquidazioneCede.Name = "cmbReaLiquidazioneCede"
        Me.cmbReaLiquidazioneCede.Size = New System.Drawing.Size(145, 21)
        Me.cmbReaLiquidazioneCede.TabIndex = 33
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(262, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(107, 13)
        Me.Label32.TabIndex = 41
        Me.Label32.Text = "* Stato Liquidazione :"
        '
        'cmbReaSocioUnicoCede
        '
        Me.cmbReaSocioUnicoCede.DisplayMember = "Valore"
        Me.cmbReaSocioUnicoCede.FormattingEnabled = True
        Me.cmbReaSocioUnicoCede.Location = New System.Drawing.Point(99, 48)
        Me.cmbReaSocioUnicoCede.Name = "cmbReaSocioUnicoCede"
        Me.cmbReaSocioUnicoCede.Size = New System.Drawing.Size(147, 21)
        Me.cmbReaSocioUnicoCede.TabIndex = 32
        Me.cmbReaSocioUnicoCede.ValueMember = "Valore"
        '
        'txtReaUfficioCede
        '
        Me.txtReaUfficioCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReaUfficioCede.Location = New System.Drawing.Point(98, 19)
        Me.txtReaUfficioCede.MaxLength = 2
        Me.txtReaUfficioCede.Name = "txtReaUfficioCede"
        Me.txtReaUfficioCede.Size = New System.Drawing.Size(46, 20)
        Me.txtReaUfficioCede.TabIndex = 29
        Me.ToolTip.SetToolTip(Me.txtReaUfficioCede, "sigla della provincia dell'Ufficio del registro delle imprese presso il quale è r" & _
        "egistrata la società")
        '
        'txtReaCapitaleCEDE
        '
        Me.txtReaCapitaleCEDE.Location = New System.Drawing.Point(493, 19)
        Me.txtReaCapitaleCEDE.Name = "txtReaCapitaleCEDE"
        Me.txtReaCapitaleCEDE.Size = New System.Drawing.Size(119, 20)
        Me.txtReaCapitaleCEDE.TabIndex = 31
        Me.txtReaCapitaleCEDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip.SetToolTip(Me.txtReaCapitaleCEDE, "Da valorizzare nei soli casi di società di capitali (SpA, SApA, SRL)")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(150, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 13)
        Me.Label34.TabIndex = 29
        Me.Label34.Text = "* Num. REA :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(21, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 13)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "Socio Unico :"
        '
        'txtReaNumCede
        '
        Me.txtReaNumCede.Location = New System.Drawing.Point(226, 19)
        Me.txtReaNumCede.MaxLength = 20
        Me.txtReaNumCede.Name = "txtReaNumCede"
        Me.txtReaNumCede.Size = New System.Drawing.Size(150, 20)
        Me.txtReaNumCede.TabIndex = 30
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(397, 19)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 13)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = " Capitale sociale :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(86, 13)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "* Ufficio (prov.)  :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtStabileNazioneCede)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtStabileProvCede)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtStabileCapCede)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtStabileComuneCede)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.txtStabileCivicoCede)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.txtStabileIndirizzoCede)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 319)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(698, 80)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Stabile Organizzazione"
        Me.ToolTip.SetToolTip(Me.GroupBox1, "blocco da valorizzare nei casi di cedente / prestatore non residente")
        '
        'txtStabileNazioneCede
        '
        Me.txtStabileNazioneCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStabileNazioneCede.Location = New System.Drawing.Point(467, 45)
        Me.txtStabileNazioneCede.MaxLength = 2
        Me.txtStabileNazioneCede.Name = "txtStabileNazioneCede"
        Me.txtStabileNazioneCede.Size = New System.Drawing.Size(46, 20)
        Me.txtStabileNazioneCede.TabIndex = 28
        Me.txtStabileNazioneCede.Text = "IT"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(305, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 13)
        Me.Label25.TabIndex = 38
        Me.Label25.Text = "Prov. :"
        '
        'txtStabileProvCede
        '
        Me.txtStabileProvCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStabileProvCede.Location = New System.Drawing.Point(348, 45)
        Me.txtStabileProvCede.MaxLength = 2
        Me.txtStabileProvCede.Name = "txtStabileProvCede"
        Me.txtStabileProvCede.Size = New System.Drawing.Size(46, 20)
        Me.txtStabileProvCede.TabIndex = 27
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(402, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(59, 13)
        Me.Label26.TabIndex = 36
        Me.Label26.Text = "* Nazione :"
        '
        'txtStabileCapCede
        '
        Me.txtStabileCapCede.Location = New System.Drawing.Point(437, 19)
        Me.txtStabileCapCede.MaxLength = 5
        Me.txtStabileCapCede.Name = "txtStabileCapCede"
        Me.txtStabileCapCede.Size = New System.Drawing.Size(56, 20)
        Me.txtStabileCapCede.TabIndex = 25
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(282, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "Civico :"
        '
        'txtStabileComuneCede
        '
        Me.txtStabileComuneCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStabileComuneCede.Location = New System.Drawing.Point(98, 45)
        Me.txtStabileComuneCede.MaxLength = 60
        Me.txtStabileComuneCede.Name = "txtStabileComuneCede"
        Me.txtStabileComuneCede.Size = New System.Drawing.Size(195, 20)
        Me.txtStabileComuneCede.TabIndex = 26
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(33, 45)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(59, 13)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "* Comune :"
        '
        'txtStabileCivicoCede
        '
        Me.txtStabileCivicoCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStabileCivicoCede.Location = New System.Drawing.Point(325, 19)
        Me.txtStabileCivicoCede.MaxLength = 8
        Me.txtStabileCivicoCede.Name = "txtStabileCivicoCede"
        Me.txtStabileCivicoCede.Size = New System.Drawing.Size(60, 20)
        Me.txtStabileCivicoCede.TabIndex = 24
        Me.ToolTip.SetToolTip(Me.txtStabileCivicoCede, "numero civico riferito all'indirizzo (non indicare se già presente nel campo indi" & _
        "rizzo)")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(397, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 13)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "* CAP :"
        '
        'txtStabileIndirizzoCede
        '
        Me.txtStabileIndirizzoCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtStabileIndirizzoCede.Location = New System.Drawing.Point(98, 19)
        Me.txtStabileIndirizzoCede.MaxLength = 60
        Me.txtStabileIndirizzoCede.Name = "txtStabileIndirizzoCede"
        Me.txtStabileIndirizzoCede.Size = New System.Drawing.Size(178, 20)
        Me.txtStabileIndirizzoCede.TabIndex = 23
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(31, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 13)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "* Indirizzo  :"
        '
        'gboxSedeCede
        '
        Me.gboxSedeCede.Controls.Add(Me.txtSedeNazioneCede)
        Me.gboxSedeCede.Controls.Add(Me.Label41)
        Me.gboxSedeCede.Controls.Add(Me.txtSedeProvCede)
        Me.gboxSedeCede.Controls.Add(Me.Label42)
        Me.gboxSedeCede.Controls.Add(Me.txtSedeCapCede)
        Me.gboxSedeCede.Controls.Add(Me.Label28)
        Me.gboxSedeCede.Controls.Add(Me.txtSedeComuneCede)
        Me.gboxSedeCede.Controls.Add(Me.Label38)
        Me.gboxSedeCede.Controls.Add(Me.txtSedeCivicoCede)
        Me.gboxSedeCede.Controls.Add(Me.Label39)
        Me.gboxSedeCede.Controls.Add(Me.txtSedeIndirizzoCede)
        Me.gboxSedeCede.Controls.Add(Me.Label40)
        Me.gboxSedeCede.Location = New System.Drawing.Point(6, 233)
        Me.gboxSedeCede.Name = "gboxSedeCede"
        Me.gboxSedeCede.Size = New System.Drawing.Size(698, 80)
        Me.gboxSedeCede.TabIndex = 4
        Me.gboxSedeCede.TabStop = False
        Me.gboxSedeCede.Text = "Sede"
        Me.ToolTip.SetToolTip(Me.gboxSedeCede, "blocco sempre obbligatorio contenente i dati della sede del cedente / prestatore")
        '
        'txtSedeNazioneCede
        '
        Me.txtSedeNazioneCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSedeNazioneCede.Location = New System.Drawing.Point(467, 45)
        Me.txtSedeNazioneCede.MaxLength = 2
        Me.txtSedeNazioneCede.Name = "txtSedeNazioneCede"
        Me.txtSedeNazioneCede.Size = New System.Drawing.Size(46, 20)
        Me.txtSedeNazioneCede.TabIndex = 22
        Me.txtSedeNazioneCede.Text = "IT"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(305, 45)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 13)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = "Prov. :"
        '
        'txtSedeProvCede
        '
        Me.txtSedeProvCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSedeProvCede.Location = New System.Drawing.Point(348, 45)
        Me.txtSedeProvCede.MaxLength = 2
        Me.txtSedeProvCede.Name = "txtSedeProvCede"
        Me.txtSedeProvCede.Size = New System.Drawing.Size(46, 20)
        Me.txtSedeProvCede.TabIndex = 21
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(402, 45)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(59, 13)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "* Nazione :"
        '
        'txtSedeCapCede
        '
        Me.txtSedeCapCede.Location = New System.Drawing.Point(437, 19)
        Me.txtSedeCapCede.MaxLength = 5
        Me.txtSedeCapCede.Name = "txtSedeCapCede"
        Me.txtSedeCapCede.Size = New System.Drawing.Size(56, 20)
        Me.txtSedeCapCede.TabIndex = 19
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(282, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 13)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Civico :"
        '
        'txtSedeComuneCede
        '
        Me.txtSedeComuneCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSedeComuneCede.Location = New System.Drawing.Point(98, 45)
        Me.txtSedeComuneCede.MaxLength = 60
        Me.txtSedeComuneCede.Name = "txtSedeComuneCede"
        Me.txtSedeComuneCede.Size = New System.Drawing.Size(195, 20)
        Me.txtSedeComuneCede.TabIndex = 20
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(33, 45)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 13)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "* Comune :"
        '
        'txtSedeCivicoCede
        '
        Me.txtSedeCivicoCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSedeCivicoCede.Location = New System.Drawing.Point(325, 19)
        Me.txtSedeCivicoCede.MaxLength = 8
        Me.txtSedeCivicoCede.Name = "txtSedeCivicoCede"
        Me.txtSedeCivicoCede.Size = New System.Drawing.Size(60, 20)
        Me.txtSedeCivicoCede.TabIndex = 18
        Me.ToolTip.SetToolTip(Me.txtSedeCivicoCede, "numero civico riferito all'indirizzo (non indicare se già presente nel campo indi" & _
        "rizzo)")
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(397, 19)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 13)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "* CAP :"
        '
        'txtSedeIndirizzoCede
        '
        Me.txtSedeIndirizzoCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSedeIndirizzoCede.Location = New System.Drawing.Point(98, 19)
        Me.txtSedeIndirizzoCede.MaxLength = 60
        Me.txtSedeIndirizzoCede.Name = "txtSedeIndirizzoCede"
        Me.txtSedeIndirizzoCede.Size = New System.Drawing.Size(178, 20)
        Me.txtSedeIndirizzoCede.TabIndex = 17
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(31, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(61, 13)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "* Indirizzo  :"
        '
        'gboxAnagraficaCedente
        '
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtDataAlboCede)
        Me.gboxAnagraficaCedente.Controls.Add(Me.cmbRegimeFiscale)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtRifAmmCede)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label24)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label22)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtAlboCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label19)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtProvAlboCede)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label20)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtNrAlboCede)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label21)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtTelCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label16)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtFaxCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label17)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label23)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtEmailCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label18)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtNomeCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label13)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtCognomeCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label14)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtCodEORICedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label15)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtTitoloCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label12)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtDenominazioneCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label8)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtCodFiscCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label9)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtIdFiscCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label10)
        Me.gboxAnagraficaCedente.Controls.Add(Me.txtIdPaeseCedente)
        Me.gboxAnagraficaCedente.Controls.Add(Me.Label11)
        Me.gboxAnagraficaCedente.Location = New System.Drawing.Point(6, 6)
        Me.gboxAnagraficaCedente.Name = "gboxAnagraficaCedente"
        Me.gboxAnagraficaCedente.Size = New System.Drawing.Size(698, 221)
        Me.gboxAnagraficaCedente.TabIndex = 3
        Me.gboxAnagraficaCedente.TabStop = False
        Me.gboxAnagraficaCedente.Text = "Anagrafica"
        '
        'txtDataAlboCede
        '
        Me.txtDataAlboCede.Location = New System.Drawing.Point(98, 187)
        Me.txtDataAlboCede.Name = "txtDataAlboCede"
        Me.txtDataAlboCede.Size = New System.Drawing.Size(100, 20)
        Me.txtDataAlboCede.TabIndex = 14
        '
        'cmbRegimeFiscale
        '
        Me.cmbRegimeFiscale.DropDownWidth = 500
        Me.cmbRegimeFiscale.FormattingEnabled = True
        Me.cmbRegimeFiscale.Location = New System.Drawing.Point(297, 187)
        Me.cmbRegimeFiscale.Name = "cmbRegimeFiscale"
        Me.cmbRegimeFiscale.Size = New System.Drawing.Size(122, 21)
        Me.cmbRegimeFiscale.TabIndex = 15
        '
        'txtRifAmmCede
        '
        Me.txtRifAmmCede.Location = New System.Drawing.Point(550, 187)
        Me.txtRifAmmCede.MaxLength = 20
        Me.txtRifAmmCede.Name = "txtRifAmmCede"
        Me.txtRifAmmCede.Size = New System.Drawing.Size(142, 20)
        Me.txtRifAmmCede.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(437, 188)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 13)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Rif. Amministrazione :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 187)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 13)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Data Iscr. Albo :"
        '
        'txtAlboCedente
        '
        Me.txtAlboCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlboCedente.Location = New System.Drawing.Point(98, 161)
        Me.txtAlboCedente.MaxLength = 60
        Me.txtAlboCedente.Name = "txtAlboCedente"
        Me.txtAlboCedente.Size = New System.Drawing.Size(107, 20)
        Me.txtAlboCedente.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(58, 161)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 28
        Me.Label19.Text = "Albo :"
        '
        'txtProvAlboCede
        '
        Me.txtProvAlboCede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProvAlboCede.Location = New System.Drawing.Point(278, 161)
        Me.txtProvAlboCede.MaxLength = 2
        Me.txtProvAlboCede.Name = "txtProvAlboCede"
        Me.txtProvAlboCede.Size = New System.Drawing.Size(32, 20)
        Me.txtProvAlboCede.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(211, 161)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 13)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "Prov. albo :"
        '
        'txtNrAlboCede
        '
        Me.txtNrAlboCede.Location = New System.Drawing.Point(413, 161)
        Me.txtNrAlboCede.MaxLength = 60
        Me.txtNrAlboCede.Name = "txtNrAlboCede"
        Me.txtNrAlboCede.Size = New System.Drawing.Size(127, 20)
        Me.txtNrAlboCede.TabIndex = 13
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(322, 161)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(85, 13)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Num. Iscr. Albo :"
        '
        'txtTelCedente
        '
        Me.txtTelCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelCedente.Location = New System.Drawing.Point(98, 135)
        Me.txtTelCedente.MaxLength = 12
        Me.txtTelCedente.Name = "txtTelCedente"
        Me.txtTelCedente.Size = New System.Drawing.Size(137, 20)
        Me.txtTelCedente.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(37, 135)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Telefono :"
        '
        'txtFaxCedente
        '
        Me.txtFaxCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFaxCedente.Location = New System.Drawing.Point(277, 135)
        Me.txtFaxCedente.MaxLength = 12
        Me.txtFaxCedente.Name = "txtFaxCedente"
        Me.txtFaxCedente.Size = New System.Drawing.Size(126, 20)
        Me.txtFaxCedente.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(241, 135)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Fax :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(204, 188)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "* Regime fiscale :"
        '
        'txtEmailCedente
        '
        Me.txtEmailCedente.Location = New System.Drawing.Point(460, 135)
        Me.txtEmailCedente.MaxLength = 255
        Me.txtEmailCedente.Name = "txtEmailCedente"
        Me.txtEmailCedente.Size = New System.Drawing.Size(199, 20)
        Me.txtEmailCedente.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(416, 135)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Email :"
        '
        'txtNomeCedente
        '
        Me.txtNomeCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeCedente.Location = New System.Drawing.Point(98, 83)
        Me.txtNomeCedente.MaxLength = 60
        Me.txtNomeCedente.Name = "txtNomeCedente"
        Me.txtNomeCedente.Size = New System.Drawing.Size(137, 20)
        Me.txtNomeCedente.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(51, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Nome :"
        '
        'txtCognomeCedente
        '
        Me.txtCognomeCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCognomeCedente.Location = New System.Drawing.Point(305, 83)
        Me.txtCognomeCedente.MaxLength = 60
        Me.txtCognomeCedente.Name = "txtCognomeCedente"
        Me.txtCognomeCedente.Size = New System.Drawing.Size(126, 20)
        Me.txtCognomeCedente.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(241, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Cognome :"
        '
        'txtCodEORICedente
        '
        Me.txtCodEORICedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodEORICedente.Location = New System.Drawing.Point(98, 109)
        Me.txtCodEORICedente.MaxLength = 17
        Me.txtCodEORICedente.Name = "txtCodEORICedente"
        Me.txtCodEORICedente.Size = New System.Drawing.Size(137, 20)
        Me.txtCodEORICedente.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(28, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Cod. EORI :"
        '
        'txtTitoloCedente
        '
        Me.txtTitoloCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTitoloCedente.Location = New System.Drawing.Point(487, 83)
        Me.txtTitoloCedente.MaxLength = 10
        Me.txtTitoloCedente.Name = "txtTitoloCedente"
        Me.txtTitoloCedente.Size = New System.Drawing.Size(125, 20)
        Me.txtTitoloCedente.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(442, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Titolo :"
        '
        'txtDenominazioneCedente
        '
        Me.txtDenominazioneCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDenominazioneCedente.Location = New System.Drawing.Point(98, 57)
        Me.txtDenominazioneCedente.MaxLength = 80
        Me.txtDenominazioneCedente.Name = "txtDenominazioneCedente"
        Me.txtDenominazioneCedente.Size = New System.Drawing.Size(281, 20)
        Me.txtDenominazioneCedente.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Denominazione :"
        '
        'txtCodFiscCedente
        '
        Me.txtCodFiscCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodFiscCedente.Location = New System.Drawing.Point(500, 31)
        Me.txtCodFiscCedente.MaxLength = 16
        Me.txtCodFiscCedente.Name = "txtCodFiscCedente"
        Me.txtCodFiscCedente.Size = New System.Drawing.Size(140, 20)
        Me.txtCodFiscCedente.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(434, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Cod. Fisc. :"
        '
        'txtIdFiscCedente
        '
        Me.txtIdFiscCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdFiscCedente.Location = New System.Drawing.Point(241, 31)
        Me.txtIdFiscCedente.MaxLength = 28
        Me.txtIdFiscCedente.Name = "txtIdFiscCedente"
        Me.txtIdFiscCedente.Size = New System.Drawing.Size(178, 20)
        Me.txtIdFiscCedente.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(128, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "* Cod. ident. fiscale  :"
        '
        'txtIdPaeseCedente
        '
        Me.txtIdPaeseCedente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdPaeseCedente.Location = New System.Drawing.Point(98, 31)
        Me.txtIdPaeseCedente.MaxLength = 2
        Me.txtIdPaeseCedente.Name = "txtIdPaeseCedente"
        Me.txtIdPaeseCedente.Size = New System.Drawing.Size(21, 20)
        Me.txtIdPaeseCedente.TabIndex = 0
        Me.txtIdPaeseCedente.Text = "IT"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(30, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "* Id Paese :"
        '
        'tSchedaRappLegale
        '
        Me.tSchedaRappLegale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tSchedaRappLegale.Controls.Add(Me.GroupBox6)
        Me.tSchedaRappLegale.Location = New System.Drawing.Point(4, 25)
        Me.tSchedaRappLegale.Name = "tSchedaRappLegale"
        Me.tSchedaRappLegale.Padding = New System.Windows.Forms.Padding(3)
        Me.tSchedaRappLegale.Size = New System.Drawing.Size(713, 495)
        Me.tSchedaRappLegale.TabIndex = 2
        Me.tSchedaRappLegale.Text = "Rappresentante Fiscale"
        Me.tSchedaRappLegale.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtNomeRLegale)
        Me.GroupBox6.Controls.Add(Me.Label68)
        Me.GroupBox6.Controls.Add(Me.txtCognomeRLegale)
        Me.GroupBox6.Controls.Add(Me.Label69)
        Me.GroupBox6.Controls.Add(Me.txtEoriLegale)
        Me.GroupBox6.Controls.Add(Me.Label70)
        Me.GroupBox6.Controls.Add(Me.txtTitoloRLegale)
        Me.GroupBox6.Controls.Add(Me.Label71)
        Me.GroupBox6.Controls.Add(Me.txtDenominazioneRLegale)
        Me.GroupBox6.Controls.Add(Me.Label72)
        Me.GroupBox6.Controls.Add(Me.txtCodFiscRLegale)
        Me.GroupBox6.Controls.Add(Me.Label73)
        Me.GroupBox6.Controls.Add(Me.txtIdFiscaleRLegale)
        Me.GroupBox6.Controls.Add(Me.Label74)
        Me.GroupBox6.Controls.Add(Me.txtIdPaeseRLegale)
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(673, 147)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Anagrafica"
        '
        'txtNomeRLegale
        '
        Me.txtNomeRLegale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeRLegale.Location = New System.Drawing.Point(98, 83)
        Me.txtNomeRLegale.MaxLength = 60
        Me.txtNomeRLegale.Name = "txtNomeRLegale"
        Me.txtNomeRLegale.Size = New System.Drawing.Size(137, 20)
        Me.txtNomeRLegale.TabIndex = 38
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(51, 83)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(41, 13)
        Me.Label68.TabIndex = 9
        Me.Label68.Text = "Nome :"
        '
        'txtCognomeRLegale
        '
        Me.txtCognomeRLegale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCognomeRLegale.Location = New System.Drawing.Point(305, 83)
        Me.txtCognomeRLegale.MaxLength = 60
        Me.txtCognomeRLegale.Name = "txtCognomeRLegale"
        Me.txtCognomeRLegale.Size = New System.Drawing.Size(126, 20)
        Me.txtCognomeRLegale.TabIndex = 39
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(241, 83)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(58, 13)
        Me.Label69.TabIndex = 9
        Me.Label69.Text = "Cognome :"
        '
        'txtEoriLegale
        '
        Me.txtEoriLegale.Location = New System.Drawing.Point(98, 109)
        Me.txtEoriLegale.MaxLength = 17
        Me.txtEoriLegale.Name = "txtEoriLegale"
        Me.txtEoriLegale.Size = New System.Drawing.Size(137, 20)
        Me.txtEoriLegale.TabIndex = 41
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(28, 109)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(64, 13)
        Me.Label70.TabIndex = 9
        Me.Label70.Text = "Cod. EORI :"
        '
        'txtTitoloRLegale
        '
        Me.txtTitoloRLegale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTitoloRLegale.Location = New System.Drawing.Point(487, 83)
        Me.txtTitoloRLegale.MaxLength = 10
        Me.txtTitoloRLegale.Name = "txtTitoloRLegale"
        Me.txtTitoloRLegale.Size = New System.Drawing.Size(125, 20)
        Me.txtTitoloRLegale.TabIndex = 40
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(442, 83)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(39, 13)
        Me.Label71.TabIndex = 9
        Me.Label71.Text = "Titolo :"
        '
        'txtDenominazioneRLegale
        '
        Me.txtDenominazioneRLegale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDenominazioneRLegale.Location = New System.Drawing.Point(98, 57)
        Me.txtDenominazioneRLegale.MaxLength = 80
        Me.txtDenominazioneRLegale.Name = "txtDenominazioneRLegale"
        Me.txtDenominazioneRLegale.Size = New System.Drawing.Size(281, 20)
        Me.txtDenominazioneRLegale.TabIndex = 37
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(6, 57)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(86, 13)
        Me.Label72.TabIndex = 7
        Me.Label72.Text = "Denominazione :"
        '
        'txtCodFiscRLegale
        '
        Me.txtCodFiscRLegale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodFiscRLegale.Location = New System.Drawing.Point(500, 31)
        Me.txtCodFiscRLegale.MaxLength = 16
        Me.txtCodFiscRLegale.Name = "txtCodFiscRLegale"
        Me.txtCodFiscRLegale.Size = New System.Drawing.Size(140, 20)
        Me.txtCodFiscRLegale.TabIndex = 36
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(434, 31)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(60, 13)
        Me.Label73.TabIndex = 5
        Me.Label73.Text = "Cod. Fisc. :"
        '
        'txtIdFiscaleRLegale
        '
        Me.txtIdFiscaleRLegale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdFiscaleRLegale.Location = New System.Drawing.Point(241, 31)
        Me.txtIdFiscaleRLegale.MaxLength = 28
        Me.txtIdFiscaleRLegale.Name = "txtIdFiscaleRLegale"
        Me.txtIdFiscaleRLegale.Size = New System.Drawing.Size(178, 20)
        Me.txtIdFiscaleRLegale.TabIndex = 35
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(128, 31)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 13)
        Me.Label74.TabIndex = 3
        Me.Label74.Text = "* Cod. ident. fiscale  :"
        '
        'txtIdPaeseRLegale
        '
        Me.txtIdPaeseRLegale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdPaeseRLegale.Location = New System.Drawing.Point(98, 31)
        Me.txtIdPaeseRLegale.MaxLength = 2
        Me.txtIdPaeseRLegale.Name = "txtIdPaeseRLegale"
        Me.txtIdPaeseRLegale.Size = New System.Drawing.Size(21, 20)
        Me.txtIdPaeseRLegale.TabIndex = 34
        Me.txtIdPaeseRLegale.Text = "IT"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(30, 31)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(62, 13)
        Me.Label75.TabIndex = 1
        Me.Label75.Text = "* Id Paese :"
        '
        'tSchedaTerzoInterm
        '
        Me.tSchedaTerzoInterm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tSchedaTerzoInterm.Controls.Add(Me.cmbSoggettoEmittente)
        Me.tSchedaTerzoInterm.Controls.Add(Me.Label50)
        Me.tSchedaTerzoInterm.Controls.Add(Me.GroupBox3)
        Me.tSchedaTerzoInterm.Location = New System.Drawing.Point(4, 25)
        Me.tSchedaTerzoInterm.Name = "tSchedaTerzoInterm"
        Me.tSchedaTerzoInterm.Padding = New System.Windows.Forms.Padding(3)
        Me.tSchedaTerzoInterm.Size = New System.Drawing.Size(713, 495)
        Me.tSchedaTerzoInterm.TabIndex = 4
        Me.tSchedaTerzoInterm.Text = "Terzo intermediario o soggetto emittente"
        Me.tSchedaTerzoInterm.UseVisualStyleBackColor = True
        '
        'cmbSoggettoEmittente
        '
        Me.cmbSoggettoEmittente.FormattingEnabled = True
        Me.cmbSoggettoEmittente.Location = New System.Drawing.Point(125, 175)
        Me.cmbSoggettoEmittente.Name = "cmbSoggettoEmittente"
        Me.cmbSoggettoEmittente.Size = New System.Drawing.Size(147, 21)
        Me.cmbSoggettoEmittente.TabIndex = 50
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(16, 175)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(103, 13)
        Me.Label50.TabIndex = 41
        Me.Label50.Text = "Soggetto Emittente :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtNomeIntermed)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.txtCognomeInterm)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.txtEoriInterm)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.txtTitoloInterm)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.txtDenominazioneInterm)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.txtCodFiscIntermed)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.txtIdFiscaleIntermed)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.txtIdPaeseInterm)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(673, 147)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Anagrafica"
        '
        'txtNomeIntermed
        '
        Me.txtNomeIntermed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNomeIntermed.Location = New System.Drawing.Point(98, 83)
        Me.txtNomeIntermed.MaxLength = 60
        Me.txtNomeIntermed.Name = "txtNomeIntermed"
        Me.txtNomeIntermed.Size = New System.Drawing.Size(137, 20)
        Me.txtNomeIntermed.TabIndex = 46
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(51, 83)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(41, 13)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "Nome :"
        '
        'txtCognomeInterm
        '
        Me.txtCognomeInterm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCognomeInterm.Location = New System.Drawing.Point(305, 83)
        Me.txtCognomeInterm.MaxLength = 60
        Me.txtCognomeInterm.Name = "txtCognomeInterm"
        Me.txtCognomeInterm.Size = New System.Drawing.Size(126, 20)
        Me.txtCognomeInterm.TabIndex = 47
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(241, 83)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(58, 13)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "Cognome :"
        '
        'txtEoriInterm
        '
        Me.txtEoriInterm.Location = New System.Drawing.Point(98, 109)
        Me.txtEoriInterm.MaxLength = 17
        Me.txtEoriInterm.Name = "txtEoriInterm"
        Me.txtEoriInterm.Size = New System.Drawing.Size(137, 20)
        Me.txtEoriInterm.TabIndex = 49
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(28, 109)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(64, 13)
        Me.Label44.TabIndex = 9
        Me.Label44.Text = "Cod. EORI :"
        '
        'txtTitoloInterm
        '
        Me.txtTitoloInterm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTitoloInterm.Location = New System.Drawing.Point(487, 83)
        Me.txtTitoloInterm.MaxLength = 10
        Me.txtTitoloInterm.Name = "txtTitoloInterm"
        Me.txtTitoloInterm.Size = New System.Drawing.Size(125, 20)
        Me.txtTitoloInterm.TabIndex = 48
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(442, 83)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(39, 13)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "Titolo :"
        '
        'txtDenominazioneInterm
        '
        Me.txtDenominazioneInterm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDenominazioneInterm.Location = New System.Drawing.Point(98, 57)
        Me.txtDenominazioneInterm.MaxLength = 80
        Me.txtDenominazioneInterm.Name = "txtDenominazioneInterm"
        Me.txtDenominazioneInterm.Size = New System.Drawing.Size(281, 20)
        Me.txtDenominazioneInterm.TabIndex = 45
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 57)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(86, 13)
        Me.Label46.TabIndex = 7
        Me.Label46.Text = "Denominazione :"
        '
        'txtCodFiscIntermed
        '
        Me.txtCodFiscIntermed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodFiscIntermed.Location = New System.Drawing.Point(500, 31)
        Me.txtCodFiscIntermed.MaxLength = 16
        Me.txtCodFiscIntermed.Name = "txtCodFiscIntermed"
        Me.txtCodFiscIntermed.Size = New System.Drawing.Size(140, 20)
        Me.txtCodFiscIntermed.TabIndex = 44
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(434, 31)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 13)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "Cod. Fisc. :"
        '
        'txtIdFiscaleIntermed
        '
        Me.txtIdFiscaleIntermed.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdFiscaleIntermed.Location = New System.Drawing.Point(241, 31)
        Me.txtIdFiscaleIntermed.MaxLength = 28
        Me.txtIdFiscaleIntermed.Name = "txtIdFiscaleIntermed"
        Me.txtIdFiscaleIntermed.Size = New System.Drawing.Size(178, 20)
        Me.txtIdFiscaleIntermed.TabIndex = 43
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(128, 31)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(107, 13)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "* Cod. ident. fiscale  :"
        '
        'txtIdPaeseInterm
        '
        Me.txtIdPaeseInterm.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdPaeseInterm.Location = New System.Drawing.Point(98, 31)
        Me.txtIdPaeseInterm.MaxLength = 2
        Me.txtIdPaeseInterm.Name = "txtIdPaeseInterm"
        Me.txtIdPaeseInterm.Size = New System.Drawing.Size(21, 20)
        Me.txtIdPaeseInterm.TabIndex = 42
        Me.txtIdPaeseInterm.Text = "IT"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(30, 31)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(62, 13)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "* Id Paese :"
        '
        'tSchedaTrasmissione
        '
        Me.tSchedaTrasmissione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tSchedaTrasmissione.Controls.Add(Me.cmdSfoglia)
        Me.tSchedaTrasmissione.Controls.Add(Me.txtCartellaFile)
        Me.tSchedaTrasmissione.Controls.Add(Me.Label52)
        Me.tSchedaTrasmissione.Controls.Add(Me.txtProgressivoUnivoco)
        Me.tSchedaTrasmissione.Controls.Add(Me.Label51)
        Me.tSchedaTrasmissione.Controls.Add(Me.txtFormato)
        Me.tSchedaTrasmissione.Controls.Add(Me.Label4)
        Me.tSchedaTrasmissione.Controls.Add(Me.txtProgInvio)
        Me.tSchedaTrasmissione.Controls.Add(Me.Label3)
        Me.tSchedaTrasmissione.Controls.Add(Me.gboxTrasmittente)
        Me.tSchedaTrasmissione.Location = New System.Drawing.Point(4, 25)
        Me.tSchedaTrasmissione.Name = "tSchedaTrasmissione"
        Me.tSchedaTrasmissione.Padding = New System.Windows.Forms.Padding(3)
        Me.tSchedaTrasmissione.Size = New System.Drawing.Size(713, 495)
        Me.tSchedaTrasmissione.TabIndex = 5
        Me.tSchedaTrasmissione.Text = "Dati Trasmissione"
        Me.tSchedaTrasmissione.UseVisualStyleBackColor = True
        '
        'cmdSfoglia
        '
        Me.cmdSfoglia.Image = My.Resources.Resources.find1
        Me.cmdSfoglia.Location = New System.Drawing.Point(438, 211)
        Me.cmdSfoglia.Name = "cmdSfoglia"
        Me.cmdSfoglia.Size = New System.Drawing.Size(35, 23)
        Me.cmdSfoglia.TabIndex = 59
        Me.cmdSfoglia.UseVisualStyleBackColor = True
        '
        'txtCartellaFile
        '
        Me.txtCartellaFile.Location = New System.Drawing.Point(167, 213)
        Me.txtCartellaFile.MaxLength = 32759
        Me.txtCartellaFile.Name = "txtCartellaFile"
        Me.txtCartellaFile.Size = New System.Drawing.Size(265, 20)
        Me.txtCartellaFile.TabIndex = 58
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(64, 213)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(96, 13)
        Me.Label52.TabIndex = 11
        Me.Label52.Text = "* Cartella file XML :"
        '
        'txtProgressivoUnivoco
        '
        Me.txtProgressivoUnivoco.Location = New System.Drawing.Point(167, 178)
        Me.txtProgressivoUnivoco.MaxLength = 5
        Me.txtProgressivoUnivoco.Name = "txtProgressivoUnivoco"
        Me.txtProgressivoUnivoco.Size = New System.Drawing.Size(50, 20)
        Me.txtProgressivoUnivoco.TabIndex = 57
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(10, 178)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(151, 13)
        Me.Label51.TabIndex = 9
        Me.Label51.Text = "* Progressivo Univoco del file :"
        '
        'txtFormato
        '
        Me.txtFormato.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFormato.Location = New System.Drawing.Point(438, 142)
        Me.txtFormato.MaxLength = 5
        Me.txtFormato.Name = "txtFormato"
        Me.txtFormato.Size = New System.Drawing.Size(50, 20)
        Me.txtFormato.TabIndex = 56
        Me.txtFormato.Text = "SDI10"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(314, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "* Formato trasmissione :"
        '
        'txtProgInvio
        '
        Me.txtProgInvio.Location = New System.Drawing.Point(167, 142)
        Me.txtProgInvio.MaxLength = 10
        Me.txtProgInvio.Name = "txtProgInvio"
        Me.txtProgInvio.Size = New System.Drawing.Size(131, 20)
        Me.txtProgInvio.TabIndex = 55
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(64, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "* Progressivo Invio :"
        '
        'gboxTrasmittente
        '
        Me.gboxTrasmittente.Controls.Add(Me.txtEmailTrasmittente)
        Me.gboxTrasmittente.Controls.Add(Me.Label5)
        Me.gboxTrasmittente.Controls.Add(Me.txtTelTrasmittente)
        Me.gboxTrasmittente.Controls.Add(Me.Label6)
        Me.gboxTrasmittente.Controls.Add(Me.txtIdFiscaleTrx)
        Me.gboxTrasmittente.Controls.Add(Me.Label2)
        Me.gboxTrasmittente.Controls.Add(Me.txtIdPaese)
        Me.gboxTrasmittente.Controls.Add(Me.Label1)
        Me.gboxTrasmittente.Location = New System.Drawing.Point(6, 6)
        Me.gboxTrasmittente.Name = "gboxTrasmittente"
        Me.gboxTrasmittente.Size = New System.Drawing.Size(673, 120)
        Me.gboxTrasmittente.TabIndex = 2
        Me.gboxTrasmittente.TabStop = False
        Me.gboxTrasmittente.Text = "Trasmittente"
        '
        'txtEmailTrasmittente
        '
        Me.txtEmailTrasmittente.Location = New System.Drawing.Point(259, 70)
        Me.txtEmailTrasmittente.MaxLength = 255
        Me.txtEmailTrasmittente.Name = "txtEmailTrasmittente"
        Me.txtEmailTrasmittente.Size = New System.Drawing.Size(307, 20)
        Me.txtEmailTrasmittente.TabIndex = 54
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(215, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Email :"
        '
        'txtTelTrasmittente
        '
        Me.txtTelTrasmittente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelTrasmittente.Location = New System.Drawing.Point(70, 70)
        Me.txtTelTrasmittente.MaxLength = 12
        Me.txtTelTrasmittente.Name = "txtTelTrasmittente"
        Me.txtTelTrasmittente.Size = New System.Drawing.Size(127, 20)
        Me.txtTelTrasmittente.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "telefono :"
        '
        'txtIdFiscaleTrx
        '
        Me.txtIdFiscaleTrx.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdFiscaleTrx.Location = New System.Drawing.Point(217, 31)
        Me.txtIdFiscaleTrx.MaxLength = 28
        Me.txtIdFiscaleTrx.Name = "txtIdFiscaleTrx"
        Me.txtIdFiscaleTrx.Size = New System.Drawing.Size(178, 20)
        Me.txtIdFiscaleTrx.TabIndex = 52
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(104, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "* Cod. ident. fiscale  :"
        '
        'txtIdPaese
        '
        Me.txtIdPaese.Location = New System.Drawing.Point(74, 31)
        Me.txtIdPaese.MaxLength = 2
        Me.txtIdPaese.Name = "txtIdPaese"
        Me.txtIdPaese.Size = New System.Drawing.Size(21, 20)
        Me.txtIdPaese.TabIndex = 51
        Me.txtIdPaese.Text = "IT"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "* Id Paese :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Info
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(604, 539)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Campi con * obbligatori"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdExit, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSalva, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(254, 557)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 31)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'cmdExit
        '
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Image = My.Resources.Resources.exit1
        Me.cmdExit.Location = New System.Drawing.Point(103, 3)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(92, 25)
        Me.cmdExit.TabIndex = 61
        Me.cmdExit.Text = "&Esci"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdSalva
        '
        Me.cmdSalva.Image = My.Resources.Resources.SAVE_16
        Me.cmdSalva.Location = New System.Drawing.Point(3, 3)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(92, 25)
        Me.cmdSalva.TabIndex = 60
        Me.cmdSalva.Text = "&Salva"
        Me.cmdSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSalva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSalva.UseVisualStyleBackColor = True
        '
        'frmDatiTesta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 600)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tabSchede)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDatiTesta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Imposta dati Vari"
        Me.tabSchede.ResumeLayout(False)
        Me.tSchedaCedente.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gboxSedeCede.ResumeLayout(False)
        Me.gboxSedeCede.PerformLayout()
        Me.gboxAnagraficaCedente.ResumeLayout(False)
        Me.gboxAnagraficaCedente.PerformLayout()
        Me.tSchedaRappLegale.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tSchedaTerzoInterm.ResumeLayout(False)
        Me.tSchedaTerzoInterm.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tSchedaTrasmissione.ResumeLayout(False)
        Me.tSchedaTrasmissione.PerformLayout()
        Me.gboxTrasmittente.ResumeLayout(False)
        Me.gboxTrasmittente.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
