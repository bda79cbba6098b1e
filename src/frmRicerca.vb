' Modal picker that shows the result of the module-level query in the Lista list view and hands
' back the chosen row. Callers set stringSQL and strConnessione before showing it. Load fills
' Lista through LoadListViewFromRecordset, Activated hides the list when nothing was loaded, and
' OK copies the selected row's cell texts into Risultato. When no rows were loaded, or the load
' failed, OK reports Cancel and Risultato is left as it was.
Imports System.Data.OleDb

Friend Class frmRicerca
    Dim conn As New OleDbConnection
    ''' <summary>
    ''' Set on Load when the list came back empty or the load failed. It drives both the list's
    ''' visibility and the dialog result.
    ''' </summary>
    Dim blnNoRec As Boolean = False
    Dim intIndex As Integer
    Dim strIdCampoSel As String
    Dim Valore() As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If blnNoRec Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ValoriRitorno()
        End If
        conn.Close()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        conn.Close()
        Me.Close()
    End Sub

    Public Function ApriConnessione() As Boolean
        Dim blnConnection As Boolean = False

        ApriConnessione = False

        Try
            conn.ConnectionString = strConnessione
            conn.Open()
            blnConnection = True
        Catch exc As Exception
            MessageBox.Show(exc.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            conn.Close()
        End Try

        ApriConnessione = blnConnection
    End Function

    Private Sub frmRicerca_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If blnNoRec Then
            Lista.Visible = False
        Else
            Lista.Visible = True
        End If
    End Sub

    Private Sub frmRicerca_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not LoadListViewFromRecordset(Lista, 0) Then blnNoRec = True
    End Sub

    Private Sub ValoriRitorno()
        Dim i As Int16

        ' With no selection, intIndex keeps its previous value, which starts at 0, so the first
        ' row is returned. Valore is sized to the row's subitem count. Subitem 0 holds the item
        ' text, so Valore(0) and the loop together cover every column in order.
        If Lista.SelectedIndices.Count > 0 Then intIndex = Lista.SelectedIndices(0)
        ReDim Preserve Valore(Lista.Items(intIndex).SubItems.Count - 1)
        Valore(0) = Lista.Items(intIndex).Text
        For i = 1 To CShort(UBound(Valore))
            Valore(i) = Lista.Items(intIndex).SubItems(i).Text
            Debug.Print(Lista.Columns(i).Text & ": " & Valore(i))
        Next

    End Sub

    Public Property Risultato() As String()
        Get
            Return Valore
        End Get
        Set(ByVal value As String())
            Valore = value
        End Set
    End Property

End Class
