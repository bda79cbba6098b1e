<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDestinatario
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDestinatario))
        Me.txtSedeNazioneDest = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtSedeProvDest = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtSedeCapDest = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSedeComuneDest = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtSedeCivicoDest = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtSedeIndirizzoDest = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.gboxAnagraficaDest = New System.Windows.Forms.GroupBox()
        Me.txtCodInterno = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCodDestinatario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNomeDest = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCognomeDest = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCodEORIDest = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTitoloDest = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDenominazioneDest = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCodFiscDest = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtIdFiscDest = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtIdPaeseDest = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdEsci = New System.Windows.Forms.Button()
        Me.cmdSalva = New System.Windows.Forms.Button()
        Me.Barra = New System.Windows.Forms.ToolStrip()
        Me.cmdMenuRicerca = New System.Windows.Forms.ToolStripSplitButton()
        Me.mnuRicercaPerCodice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRicercaDenominazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRicercaPerNome = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRicercaPerCognome = New System.Windows.Forms.ToolStripMenuItem()
        Me.gboxTrasmittente = New System.Windows.Forms.GroupBox()
        Me.txtProgressivoUnivoco = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEmailTrasmittente = New System.Windows.Forms.TextBox()
        Me.txtProgInvio = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTelTrasmittente = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIdFiscaleTrx = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIdPaese = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gboxAnagraficaDest.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Barra.SuspendLayout()
        Me.gboxTrasmittente.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSedeNazioneDest
        '
        Me.txtSedeNazioneDest.Location = New System.Drawing.Point(491, 185)
        Me.txtSedeNazioneDest.MaxLength = 2
        Me.txtSedeNazioneDest.Name = "txtSedeNazioneDest"
        Me.txtSedeNazioneDest.Size = New System.Drawing.Size(46, 20)
        Me.txtSedeNazioneDest.TabIndex = 15
        Me.txtSedeNazioneDest.Text = "IT"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(329, 185)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 13)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = "Prov. :"
        '
        'txtSedeProvDest
        '
        Me.txtSedeProvDest.Location = New System.Drawing.Point(372, 185)
        Me.txtSedeProvDest.MaxLength = 2
        Me.txtSedeProvDest.Name = "txtSedeProvDest"
        Me.txtSedeProvDest.Size = New System.Drawing.Size(46, 20)
        Me.txtSedeProvDest.TabIndex = 14
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(426, 185)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(59, 13)
        Me.Label42.TabIndex = 36
        Me.Label42.Text = "* Nazione :"
        '
        'txtSedeCapDest
        '
        Me.txtSedeCapDest.Location = New System.Drawing.Point(461, 159)
        Me.txtSedeCapDest.MaxLength = 5
        Me.txtSedeCapDest.Name = "txtSedeCapDest"
        Me.txtSedeCapDest.Size = New System.Drawing.Size(56, 20)
        Me.txtSedeCapDest.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(306, 159)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 13)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Civico :"
        '
        'txtSedeComuneDest
        '
        Me.txtSedeComuneDest.Location = New System.Drawing.Point(122, 185)
        Me.txtSedeComuneDest.MaxLength = 60
        Me.txtSedeComuneDest.Name = "txtSedeComuneDest"
        Me.txtSedeComuneDest.Size = New System.Drawing.Size(195, 20)
        Me.txtSedeComuneDest.TabIndex = 13
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(57, 185)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 13)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "* Comune :"
        '
        'txtSedeCivicoDest
        '
        Me.txtSedeCivicoDest.Location = New System.Drawing.Point(349, 159)
        Me.txtSedeCivicoDest.MaxLength = 8
        Me.txtSedeCivicoDest.Name = "txtSedeCivicoDest"
        Me.txtSedeCivicoDest.Size = New System.Drawing.Size(60, 20)
        Me.txtSedeCivicoDest.TabIndex = 11
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(421, 159)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 13)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "* CAP :"
        '
        'txtSedeIndirizzoDest
        '
        Me.txtSedeIndirizzoDest.Location = New System.Drawing.Point(122, 159)
        Me.txtSedeIndirizzoDest.MaxLength = 60
        Me.txtSedeIndirizzoDest.Name = "txtSedeIndirizzoDest"
        Me.txtSedeIndirizzoDest.Size = New System.Drawing.Size(178, 20)
        Me.txtSedeIndirizzoDest.TabIndex = 10
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(55, 162)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(61, 13)
        Me.Label40.TabIndex = 3
        Me.Label40.Text = "* Indirizzo  :"
        '
        'gboxAnagraficaDest
        '
        Me.gboxAnagraficaDest.Controls.Add(Me.txtCodInterno)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label2)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtCodDestinatario)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label1)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtSedeNazioneDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtNomeDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label41)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label13)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtSedeProvDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtCognomeDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label42)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label14)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtSedeCapDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtCodEORIDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label28)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label15)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtSedeComuneDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtTitoloDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label38)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label12)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtSedeCivicoDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtDenominazioneDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label39)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label8)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtSedeIndirizzoDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label40)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtCodFiscDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label9)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtIdFiscDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label10)
        Me.gboxAnagraficaDest.Controls.Add(Me.txtIdPaeseDest)
        Me.gboxAnagraficaDest.Controls.Add(Me.Label11)
        Me.gboxAnagraficaDest.Location = New System.Drawing.Point(12, 28)
        Me.gboxAnagraficaDest.Name = "gboxAnagraficaDest"
        Me.gboxAnagraficaDest.Size = New System.Drawing.Size(698, 229)
        Me.gboxAnagraficaDest.TabIndex = 5
        Me.gboxAnagraficaDest.TabStop = False
        Me.gboxAnagraficaDest.Text = "Destinatario"
        '
        'txtCodInterno
        '
        Me.txtCodInterno.Location = New System.Drawing.Point(122, 29)
        Me.txtCodInterno.MaxLength = 32757
        Me.txtCodInterno.Name = "txtCodInterno"
        Me.txtCodInterno.Size = New System.Drawing.Size(84, 20)
        Me.txtCodInterno.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Codice Cliente interno :"
        '
        'txtCodDestinatario
        '
        Me.txtCodDestinatario.Location = New System.Drawing.Point(347, 29)
        Me.txtCodDestinatario.MaxLength = 6
        Me.txtCodDestinatario.Name = "txtCodDestinatario"
        Me.txtCodDestinatario.Size = New System.Drawing.Size(104, 20)
        Me.txtCodDestinatario.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(231, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "* Codice destinatario :"
        '
        'txtNomeDest
        '
        Me.txtNomeDest.Location = New System.Drawing.Point(122, 107)
        Me.txtNomeDest.MaxLength = 60
        Me.txtNomeDest.Name = "txtNomeDest"
        Me.txtNomeDest.Size = New System.Drawing.Size(137, 20)
        Me.txtNomeDest.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(75, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Nome :"
        '
        'txtCognomeDest
        '
        Me.txtCognomeDest.Location = New System.Drawing.Point(329, 107)
        Me.txtCognomeDest.MaxLength = 60
        Me.txtCognomeDest.Name = "txtCognomeDest"
        Me.txtCognomeDest.Size = New System.Drawing.Size(126, 20)
        Me.txtCognomeDest.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(265, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Cognome :"
        '
        'txtCodEORIDest
        '
        Me.txtCodEORIDest.Location = New System.Drawing.Point(122, 133)
        Me.txtCodEORIDest.MaxLength = 17
        Me.txtCodEORIDest.Name = "txtCodEORIDest"
        Me.txtCodEORIDest.Size = New System.Drawing.Size(137, 20)
        Me.txtCodEORIDest.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(52, 133)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Cod. EORI :"
        '
        'txtTitoloDest
        '
        Me.txtTitoloDest.Location = New System.Drawing.Point(511, 107)
        Me.txtTitoloDest.MaxLength = 10
        Me.txtTitoloDest.Name = "txtTitoloDest"
        Me.txtTitoloDest.Size = New System.Drawing.Size(125, 20)
        Me.txtTitoloDest.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(466, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Titolo :"
        '
        'txtDenominazioneDest
        '
        Me.txtDenominazioneDest.Location = New System.Drawing.Point(122, 81)
        Me.txtDenominazioneDest.MaxLength = 80
        Me.txtDenominazioneDest.Name = "txtDenominazioneDest"
        Me.txtDenominazioneDest.Size = New System.Drawing.Size(383, 20)
        Me.txtDenominazioneDest.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(30, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Denominazione :"
        '
        'txtCodFiscDest
        '
        Me.txtCodFiscDest.Location = New System.Drawing.Point(524, 55)
        Me.txtCodFiscDest.MaxLength = 16
        Me.txtCodFiscDest.Name = "txtCodFiscDest"
        Me.txtCodFiscDest.Size = New System.Drawing.Size(140, 20)
        Me.txtCodFiscDest.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(458, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Cod. Fisc. :"
        '
        'txtIdFiscDest
        '
        Me.txtIdFiscDest.Location = New System.Drawing.Point(265, 55)
        Me.txtIdFiscDest.MaxLength = 28
        Me.txtIdFiscDest.Name = "txtIdFiscDest"
        Me.txtIdFiscDest.Size = New System.Drawing.Size(178, 20)
        Me.txtIdFiscDest.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(152, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "* Cod. ident. fiscale  :"
        '
        'txtIdPaeseDest
        '
        Me.txtIdPaeseDest.Location = New System.Drawing.Point(122, 55)
        Me.txtIdPaeseDest.MaxLength = 2
        Me.txtIdPaeseDest.Name = "txtIdPaeseDest"
        Me.txtIdPaeseDest.Size = New System.Drawing.Size(21, 20)
        Me.txtIdPaeseDest.TabIndex = 2
        Me.txtIdPaeseDest.Text = "IT"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(54, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "* Id Paese :"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.cmdEsci, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdSalva, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(263, 414)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 31)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'cmdEsci
        '
        Me.cmdEsci.CausesValidation = False
        Me.cmdEsci.Image = My.Resources.Resources.exit1
        Me.cmdEsci.Location = New System.Drawing.Point(103, 3)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(92, 25)
        Me.cmdEsci.TabIndex = 23
        Me.cmdEsci.Text = "&Esci"
        Me.cmdEsci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdEsci.UseVisualStyleBackColor = True
        '
        'cmdSalva
        '
        Me.cmdSalva.Enabled = False
        Me.cmdSalva.Image = My.Resources.Resources.logview
        Me.cmdSalva.Location = New System.Drawing.Point(3, 3)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(92, 25)
        Me.cmdSalva.TabIndex = 22
        Me.cmdSalva.Text = "&Genera XML"
        Me.cmdSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSalva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSalva.UseVisualStyleBackColor = True
        '
        'Barra
        '
        Me.Barra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdMenuRicerca})
        Me.Barra.Location = New System.Drawing.Point(0, 0)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(727, 25)
        Me.Barra.TabIndex = 8
        Me.Barra.Text = "ToolStrip1"
        '
        'cmdMenuRicerca
        '
        Me.cmdMenuRicerca.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdMenuRicerca.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRicercaPerCodice, Me.mnuRicercaDenominazione, Me.mnuRicercaPerNome, Me.mnuRicercaPerCognome})
        Me.cmdMenuRicerca.Image = CType(resources.GetObject("cmdMenuRicerca.Image"), System.Drawing.Image)
        Me.cmdMenuRicerca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdMenuRicerca.Name = "cmdMenuRicerca"
        Me.cmdMenuRicerca.Size = New System.Drawing.Size(118, 22)
        Me.cmdMenuRicerca.Text = "Ricerca destinatario"
        '
        'mnuRicercaPerCodice
        '
        Me.mnuRicercaPerCodice.Name = "mnuRicercaPerCodice"
        Me.mnuRicercaPerCodice.Size = New System.Drawing.Size(243, 22)
        Me.mnuRicercaPerCodice.Text = "Ricerca per codice cliente interno"
        '
        'mnuRicercaDenominazione
        '
        Me.mnuRicercaDenominazione.Name = "mnuRicercaDenominazione"
        Me.mnuRicercaDenominazione.Size = New System.Drawing.Size(243, 22)
        Me.mnuRicercaDenominazione.Text = "Ricerca per denominazione"
        '
        'mnuRicercaPerNome
        '
        Me.mnuRicercaPerNome.Name = "mnuRicercaPerNome"
        Me.mnuRicercaPerNome.Size = New System.Drawing.Size(243, 22)
        Me.mnuRicercaPerNome.Text = "Ricerca per Nome"
        '
        'mnuRicercaPerCognome
        '
        Me.mnuRicercaPerCognome.Name = "mnuRicercaPerCognome"
        Me.mnuRicercaPerCognome.Size = New System.Drawing.Size(243, 22)
        Me.mnuRicercaPerCognome.Text = "Ricerca per Cognome"
        '
        'gboxTrasmittente
        '
        Me.gboxTrasmittente.Controls.Add(Me.txtProgressivoUnivoco)
        Me.gboxTrasmittente.Controls.Add(Me.Label16)
        Me.gboxTrasmittente.Controls.Add(Me.txtEmailTrasmittente)
        Me.gboxTrasmittente.Controls.Add(Me.txtProgInvio)
        Me.gboxTrasmittente.Controls.Add(Me.Label5)
        Me.gboxTrasmittente.Controls.Add(Me.Label7)
        Me.gboxTrasmittente.Controls.Add(Me.txtTelTrasmittente)
        Me.gboxTrasmittente.Controls.Add(Me.Label6)
        Me.gboxTrasmittente.Controls.Add(Me.txtIdFiscaleTrx)
        Me.gboxTrasmittente.Controls.Add(Me.Label3)
        Me.gboxTrasmittente.Controls.Add(Me.txtIdPaese)
        Me.gboxTrasmittente.Controls.Add(Me.Label4)
        Me.gboxTrasmittente.Location = New System.Drawing.Point(12, 263)
        Me.gboxTrasmittente.Name = "gboxTrasmittente"
        Me.gboxTrasmittente.Size = New System.Drawing.Size(698, 123)
        Me.gboxTrasmittente.TabIndex = 9
        Me.gboxTrasmittente.TabStop = False
        Me.gboxTrasmittente.Text = "Dati Trasmissione"
        '
        'txtProgressivoUnivoco
        '
        Me.txtProgressivoUnivoco.Location = New System.Drawing.Point(406, 83)
        Me.txtProgressivoUnivoco.MaxLength = 5
        Me.txtProgressivoUnivoco.Name = "txtProgressivoUnivoco"
        Me.txtProgressivoUnivoco.Size = New System.Drawing.Size(56, 20)
        Me.txtProgressivoUnivoco.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(266, 83)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(134, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "* Progressivo Univoco file :"
        '
        'txtEmailTrasmittente
        '
        Me.txtEmailTrasmittente.Location = New System.Drawing.Point(311, 57)
        Me.txtEmailTrasmittente.MaxLength = 255
        Me.txtEmailTrasmittente.Name = "txtEmailTrasmittente"
        Me.txtEmailTrasmittente.Size = New System.Drawing.Size(307, 20)
        Me.txtEmailTrasmittente.TabIndex = 19
        '
        'txtProgInvio
        '
        Me.txtProgInvio.Location = New System.Drawing.Point(122, 83)
        Me.txtProgInvio.MaxLength = 10
        Me.txtProgInvio.Name = "txtProgInvio"
        Me.txtProgInvio.Size = New System.Drawing.Size(131, 20)
        Me.txtProgInvio.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(267, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Email :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "* Progressivo Invio :"
        '
        'txtTelTrasmittente
        '
        Me.txtTelTrasmittente.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelTrasmittente.Location = New System.Drawing.Point(122, 57)
        Me.txtTelTrasmittente.MaxLength = 12
        Me.txtTelTrasmittente.Name = "txtTelTrasmittente"
        Me.txtTelTrasmittente.Size = New System.Drawing.Size(127, 20)
        Me.txtTelTrasmittente.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(65, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "telefono :"
        '
        'txtIdFiscaleTrx
        '
        Me.txtIdFiscaleTrx.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIdFiscaleTrx.Location = New System.Drawing.Point(265, 31)
        Me.txtIdFiscaleTrx.MaxLength = 28
        Me.txtIdFiscaleTrx.Name = "txtIdFiscaleTrx"
        Me.txtIdFiscaleTrx.Size = New System.Drawing.Size(178, 20)
        Me.txtIdFiscaleTrx.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(152, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "* Cod. ident. fiscale  :"
        '
        'txtIdPaese
        '
        Me.txtIdPaese.Location = New System.Drawing.Point(122, 31)
        Me.txtIdPaese.MaxLength = 2
        Me.txtIdPaese.Name = "txtIdPaese"
        Me.txtIdPaese.Size = New System.Drawing.Size(21, 20)
        Me.txtIdPaese.TabIndex = 16
        Me.txtIdPaese.Text = "IT"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(61, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "* Id Paese :"
        '
        'frmDestinatario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 457)
        Me.Controls.Add(Me.gboxTrasmittente)
        Me.Controls.Add(Me.Barra)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.gboxAnagraficaDest)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDestinatario"
        Me.Text = "Destinatario Fattura"
        Me.gboxAnagraficaDest.ResumeLayout(False)
        Me.gboxAnagraficaDest.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Barra.ResumeLayout(False)
        Me.Barra.PerformLayout()
        Me.gboxTrasmittente.ResumeLayout(False)
        Me.gboxTrasmittente.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSedeNazioneDest As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtSedeProvDest As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtSedeCapDest As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtSedeComuneDest As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtSedeCivicoDest As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtSedeIndirizzoDest As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents gboxAnagraficaDest As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeDest As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCognomeDest As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCodEORIDest As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTitoloDest As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDenominazioneDest As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCodFiscDest As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtIdFiscDest As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtIdPaeseDest As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdEsci As System.Windows.Forms.Button
    Friend WithEvents cmdSalva As System.Windows.Forms.Button
    Friend WithEvents txtCodDestinatario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdMenuRicerca As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents mnuRicercaPerCodice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRicercaDenominazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRicercaPerNome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRicercaPerCognome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCodInterno As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gboxTrasmittente As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmailTrasmittente As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTelTrasmittente As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtIdFiscaleTrx As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIdPaese As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtProgInvio As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtProgressivoUnivoco As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
