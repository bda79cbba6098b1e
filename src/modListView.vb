' Runs the SQL in stringSQL over an OleDb connection built from strConnessione and fills a
' ListView with the result. Each field becomes a column and each row becomes one item whose cells
' are text, with date-like values rewritten as short dates. Callers must set both module fields
' first. The single module connection is opened and closed within each load, and the function
' reports True only when at least one row was shown.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms


Module modListView

    ''' <summary>
    ''' One connection shared by every load in this module. It is closed after each load so the next
    ''' ApriConnessione can assign its ConnectionString again.
    ''' </summary>
    Dim Conn As New OleDbConnection
    Friend stringSQL As String
    Friend strConnessione As String

    ''' <summary>
    ''' The list is cleared before anything else, so on any failure it stays empty. Returns False
    ''' when the connection cannot open, the query has no fields, no row is read, or an exception
    ''' occurs; the last two cases also show a message.
    ''' </summary>
    Friend Function LoadListViewFromRecordset(ByRef LV As System.Windows.Forms.ListView, Optional ByRef MaxRecords As Integer = 0) As Boolean
        Dim osdCmd As New OleDbCommand
        Dim lvi As ListViewItem
        Dim rs As OleDbDataReader
        Dim arr() As String
        Dim strRis As String = ""
        Dim strCultura As String = "it-IT"
        Dim tableAlignment As HorizontalAlignment
        Dim ci As System.Globalization.CultureInfo
        Dim dat As System.DateTime
        Dim rVal As Boolean

        Try
            rVal = False
            LV.Items.Clear()
            LV.Columns.Clear()

            ' Resolves to this module's ApriConnessione, which has already shown the error when it
            ' returns False.
            If ApriConnessione() = False Then
                Return False
            End If
            osdCmd.Connection = Conn
            osdCmd.CommandText = stringSQL
            rs = osdCmd.ExecuteReader
            ' Map the column names to the listview columns
            For i As Integer = 0 To rs.FieldCount - 1
                If LV.Columns.Count = 0 Then
                    tableAlignment = HorizontalAlignment.Left
                End If
                LV.Columns.Add(rs.GetName(i))
            Next
            If LV.Columns.Count = 0 Then Return False

            ' Now go through all records...
            ReDim arr(rs.FieldCount - 1)
            While rs.Read

                ' Store the column values in a string array
                rVal = True
                For i As Integer = 0 To arr.Length - 1
                    If Not rs.IsDBNull(i) Then
                        ' Every non-null column is turned into text, whatever its type; numbers
                        ' and dates then go through the checks below.
                        strRis = CStr(rs.GetValue(i))
                        ' Numeric text is kept exactly as the provider rendered it.
                        If IsNumeric(strRis) Then

                        Else
                            If IsDate(strRis) Then
                                ci = New System.Globalization.CultureInfo(strCultura)
                                ' Tries the it-IT general patterns (with seconds, then with
                                ' minutes) and then the short date pattern. A match is rewritten
                                ' as a short date in the current culture, which drops any time
                                ' part.
                                If DateTime.TryParseExact(strRis, "G", ci, Globalization.DateTimeStyles.None, dat) Then
                                    strRis = dat.ToShortDateString
                                ElseIf DateTime.TryParseExact(strRis, "g", ci, Globalization.DateTimeStyles.None, dat) Then
                                    strRis = dat.ToShortDateString
                                ElseIf DateTime.TryParseExact(strRis, "d", ci, Globalization.DateTimeStyles.None, dat) Then
                                    strRis = dat.ToShortDateString
                                Else
                                    ' Reached by date-like text that fits none of the three
                                    ' patterns, such as a time-only value like "14:30:00". Only
                                    ' its short time is kept, giving "14:30".
                                    strRis = FormatDateTime(CDate(strRis), DateFormat.ShortTime)
                                End If
                            End If
                        End If

                        arr(i) = strRis
                    Else
                        ' DBNull becomes an empty cell, so later values stay under their own
                        ' columns.
                        arr(i) = ""
                    End If
                Next

                ' Add the item to the listview control
                lvi = New ListViewItem(arr)
                ' The first element of arr becomes the item text and the rest become subitems by
                ' index, which is the layout frmRicerca reads back.
                LV.Items.Add(lvi)
            End While

            ' Close the recordset
            rs.Close()
            ' Closing here matters, because ApriConnessione assigns a new ConnectionString, and
            ' that cannot be done while the connection is open.
            Conn.Close()

            AggiustaLarghezzaColonne(LV)
            LoadListViewFromRecordset = rVal
        Catch e As Exception
            MessageBox.Show(e.Message, "RicercaDB-ModListView", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Conn.Close()
            LoadListViewFromRecordset = False
        End Try
    End Function

    Friend Function ApriConnessione() As Boolean
        Dim blnConnection As Boolean = False

        Try
            Conn.ConnectionString = strConnessione
            Conn.Open()
            blnConnection = True
        Catch exc As Exception
            MessageBox.Show(exc.Message, "RicercaDB-ModListView", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Return blnConnection
    End Function

    Private Sub AggiustaLarghezzaColonne(ByVal lv As ListView)
        For i As Integer = 0 To lv.Columns.Count - 1
            ' Widths follow the header text only, so longer cell values may be cut off.
            lv.Columns(i).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
        Next i
    End Sub

End Module
