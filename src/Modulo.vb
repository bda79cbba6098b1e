''' <summary>
''' Shared helpers for turning text into the forms the rest of the program expects and for filling
''' combo boxes with fixed code lists. NumeroVirgola and SistemaData are pure string conversions
''' that need no other state. PopolaCmbBox picks a list by the control's Name and binds it to Valori
''' objects through their Descrizione and Valore properties, so a combo box must carry one of the
''' names tested there for its list to be anything but empty.
''' </summary>
Module Modulo

    ''' <summary>
    ''' Parses strNum with the current culture and formats it with exactly intDec decimals, then
    ''' forces a dot as the decimal separator. For example, under a culture using a comma, "3,14159"
    ''' with 2 gives "3,14" and then "3.14". A non-numeric strNum makes CDbl throw.
    ''' </summary>
    Friend Function NumeroVirgola(ByVal strNum As String, ByVal intDec As Integer) As String

        Dim strDec As String = String.Empty
        strDec = CDbl(strNum).ToString("F" & intDec)

        ' The "F" format writes no group separators, so the only comma that can appear here is the
        ' decimal one.
        strDec = strDec.Replace(",", ".")
        Return strDec

    End Function

    ''' <summary>
    ''' Turns an 8-digit date into yyyy-MM-dd. It first reads the digits as ddMMyyyy and, only when
    ''' that result is not a valid date, as yyyyMMdd; the fallback result is returned without a
    ''' second check. Any other input comes back trimmed but otherwise unchanged.
    ''' </summary>
    Friend Function SistemaData(ByVal strDataIn As String) As String
        Dim strDataOut As String = String.Empty

        strDataIn = strDataIn.Trim
        If IsNumeric(strDataIn) And strDataIn.Length = 8 Then
            strDataOut = strDataIn.Substring(4, 4) & "-" & strDataIn.Substring(2, 2) & "-" & strDataIn.Substring(0, 2)
            If Not IsDate(strDataOut) Then
                strDataOut = strDataIn.Substring(0, 4) & "-" & strDataIn.Substring(4, 2) & "-" & strDataIn.Substring(6, 2)
            End If
        Else
            strDataOut = strDataIn
        End If

        Return strDataOut
    End Function

    Friend Sub PopolaCmbBox(ByVal cmbObj As ComboBox)
        Dim objValori As New Collections.ArrayList
        Dim strBind = cmbObj.Name

        If strBind = "cmbReaSocioUnicoCede" Then
            objValori.Add(New Valori("", ""))
            objValori.Add(New Valori("SU - Socio unico", "SU"))
            objValori.Add(New Valori("SM - Più soci", "SM"))
        ElseIf strBind = "cmbReaLiquidazioneCede" Then
            objValori.Add(New Valori("", ""))
            objValori.Add(New Valori("LS - in Liquidazione", "LS"))
            objValori.Add(New Valori("LN - Non in liquidazione", "LN"))
        ElseIf strBind = "cmbSoggettoEmittente" Then
            objValori.Add(New Valori("", ""))
            objValori.Add(New Valori("CC - Cessionario / Committente", "CC"))
            objValori.Add(New Valori("TZ - Terzo", "TZ"))
        ElseIf strBind = "cmbRegimeFiscale" Then
            objValori.Add(New Valori("RF01-Ordinario", "RF01"))
            objValori.Add(New Valori("RF02-Contribuenti minimi (art.1, c.96-117, L. 244/07)", "RF02"))
            objValori.Add(New Valori("RF03-Nuove iniziative produttive (art.13, L. 388/00)", "RF03"))
            objValori.Add(New Valori("RF04-Agricoltura e attività connesse e pesca (artt.34 e 34-bis, DPR 633/72)", "RF04"))
            objValori.Add(New Valori("RF05-Vendita sali e tabacchi (art.74, c.1, DPR. 633/72)", "RF05"))
            objValori.Add(New Valori("RF06-Commercio fiammiferi (art.74, c.1, DPR  633/72)", "RF06"))
            objValori.Add(New Valori("RF07-Editoria (art.74, c.1, DPR  633/72)", "RF07"))
            objValori.Add(New Valori("RF08-Gestione servizi telefonia pubblica (art.74, c.1, DPR 633/72)", "RF08"))
            objValori.Add(New Valori("RF09-Rivendita documenti di trasporto pubblico e di sosta (art.74, c.1, DPR  633/72)", "RF09"))
            objValori.Add(New Valori("RF10-Intrattenimenti, giochi e altre attività di cui alla tariffa allegata al DPR 640/72 (art.74, c.6, DPR 633/72)", "RF10"))
            objValori.Add(New Valori("RF11-Agenzie viaggi e turismo (art.74-ter, DPR 633/72) ", "RF11"))
            objValori.Add(New Valori("RF12-Agriturismo (art.5, c.2, L. 413/91)", "RF12"))
            objValori.Add(New Valori("RF13-Vendite a domicilio (art.25-bis, c.6, DPR  600/73)", "RF13"))
            objValori.Add(New Valori("RF14-Rivendita beni usati, oggetti d’arte, d’antiquariato o da collezione (art.36, DL 41/95)", "RF14"))
            objValori.Add(New Valori("RF15-Agenzie di vendite all’asta di oggetti d’arte, antiquariato o da collezione (art.40-bis, DL 41/95)", "RF15"))
            objValori.Add(New Valori("RF16-IVA per cassa P.A. (art.6, c.5, DPR 633/72)", "RF16"))
            objValori.Add(New Valori("RF17-IVA per cassa soggetti con vol. d’affari inferiore ad euro 200.000 (art.7, DL 185/2008)", "RF17"))
            objValori.Add(New Valori("RF18-Altro", "RF18"))
        End If
        ' The clone is bound rather than objValori itself, because the Clear just below would
        ' otherwise empty the list the combo box shows. A name that matches no branch binds an
        ' empty list.
        cmbObj.DataSource = objValori.Clone
        ' These strings must match the Valori property names. Renaming a property breaks both the
        ' displayed text and SelectedValue.
        cmbObj.DisplayMember = "Descrizione"
        cmbObj.ValueMember = "Valore"
        objValori.Clear()
        objValori = Nothing
    End Sub

    ''' <summary>
    ''' Immutable description and code pair used as a combo box item. The constructor takes the
    ''' description first and the code second.
    ''' </summary>
    Public Class Valori
        Private _Valore As String
        Private _Descrizione As String

        Public ReadOnly Property Valore() As String
            Get
                Return Me._Valore
            End Get
        End Property

        Public ReadOnly Property Descrizione() As String
            Get
                Return Me._Descrizione
            End Get
        End Property

        Public Sub New(ByVal strDescrizione As String, ByVal strValore As String)
            Me._Descrizione = strDescrizione
            Me._Valore = strValore
        End Sub
    End Class
End Module
