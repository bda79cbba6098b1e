<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDatiTesta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor calls InitializeComponent before anything else, so every WithEvents control
    ''' field below stays Nothing until that call has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still releases its window and handles even if
        ' disposing the component container throws.
        Try
            ' Owned components are released only when disposing is True, which is the explicit
            ' Dispose path; on the finalizer path (False) other managed objects may already be
            ' gone and must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs last and runs every time, whichever branch was taken above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a control WithEvents lets its events be wired with Handles clauses; putting a new
    ''' control into the field moves the handlers to it automatically.
    ''' </summary>
    Friend WithEvents txtReaCapitaleCEDE As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtReaNumCede As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' The text, masked-text and combo box fields hold the form's user input, and each label beside
    ''' them is only its caption.
    ''' </summary>
    Friend WithEvents cmbReaLiquidazioneCede As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeRLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtCognomeRLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtEoriLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtTitoloRLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtDenominazioneRLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtCodFiscRLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtIdFiscaleRLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtIdPaeseRLegale As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNomeIntermed As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCognomeInterm As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtEoriInterm As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtTitoloInterm As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtDenominazioneInterm As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtCodFiscIntermed As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtIdFiscaleIntermed As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtIdPaeseInterm As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    ''' <summary>
    ''' Combo boxes such as this one and cmbRegimeFiscale hold a choice from a list of entries, not
    ''' free text.
    ''' </summary>
    Friend WithEvents cmbSoggettoEmittente As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmdSalva As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmbRegimeFiscale As System.Windows.Forms.ComboBox
    Friend WithEvents txtProgressivoUnivoco As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents cmdSfoglia As System.Windows.Forms.Button
    Friend WithEvents txtCartellaFile As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    ''' <summary>
    ''' The folder dialog is a field, so it keeps the last folder chosen and reuses it for the life
    ''' of the form.
    ''' </summary>
    Friend WithEvents dialogCartelle As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' This is the only MaskedTextBox, so its Text contains the mask's literal characters as well
    ''' as what the user typed.
    ''' </summary>
    Friend WithEvents txtDataAlboCede As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Starts as True each time the form is created, until other code on the form sets it.
    ''' </summary>
    Dim blnNuovo As Boolean = True
    ''' <summary>
    ''' Starts empty rather than Nothing, so string operations on it work before any value is
    ''' assigned.
    ''' </summary>
    Private strIdGenerali As String = String.Empty

#Region "PROPERTY"

    ''' <summary>
    ''' Private backing field for the property region; it stays Nothing until something assigns it.
    ''' </summary>
    Private _Connessione As String
#End Region

End Class
