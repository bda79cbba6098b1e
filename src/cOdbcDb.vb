Imports System.Data.OleDb

Friend Class cOdbcDB

    Private sConnection As String
    Private objConn As OleDb.OleDbConnection = Nothing

#Region "Proprietà"
    ' PROPRIETÀ x CONNESSIONE *****************************************
    Private _ConnessioneDB As String = "" ' stringa di Connessione
    Property Connessione_DB() As String
        Get
            Return _ConnessioneDB
        End Get
        Set(ByVal value As String)
            _ConnessioneDB = value
        End Set
    End Property

    Private _strSQL As String = "" ' stringa di Query in formato SQL
    Property stringaSQL() As String
        Get
            Return _strSQL
        End Get
        Set(ByVal value As String)
            _strSQL = value
        End Set
    End Property

#End Region

#Region "Metodi"
    Private Function Open() As Boolean
        ' Any exception while opening is shown and turned into False.
        Open = True
        Try
            sConnection = Connessione_DB
            objConn = New OleDbConnection(sConnection)
            objConn.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "cOdbcBD - Open", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Open = False
        End Try
    End Function

    ''' <summary>
    ''' Only call this after Open has returned True, because objConn is used here without a check.
    ''' </summary>
    Private Sub Close()
        objConn.Close()
        objConn.Dispose()
        objConn = Nothing
    End Sub

    Public Function ElencoDatiOld() As String()

        Dim command As New OleDbCommand()
        Dim Reader As OleDbDataReader = Nothing
        Dim Dati() As String = {""}

        ' If the connection cannot be opened, the error is shown and the single empty string is
        ' returned.
        If Not Open() Then Return Dati

        Try
            command.Connection = objConn
            command.CommandText = stringaSQL
            Reader = command.ExecuteReader()
            ReDim Preserve Dati(Reader.FieldCount - 1)
            ' Each row overwrites the same slots, so after the loop the array holds only the last
            ' row.
            Do While Reader.Read()
                For i = 0 To Dati.Length - 1
                    If Reader.IsDBNull(i) Then
                        Dati(i) = ""
                    Else
                        Dati(i) = CStr(Reader.GetValue(i))
                    End If
                Next
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "cOdbcBD - ElencoDatiOld", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reader Is Nothing Then
                Reader.Close()
                Reader = Nothing
            End If
            Close()
        End Try
        Return Dati
    End Function


    Public Function ElencoDati() As ArrayList

        Dim command As New OleDbCommand()
        Dim Reader As OleDbDataReader = Nothing
        Dim Dati() As String = {""}
        Dim raccolta As New ArrayList

        ' If the connection cannot be opened, Open shows the error and the caller gets an empty
        ' list.
        If Not Open() Then Return raccolta

        Try
            command.Connection = objConn                 '// assegno la connessione al command
            command.CommandText = stringaSQL          '// assegno la query al command
            Reader = command.ExecuteReader()            '// eseguo il reader
            ' The array takes one slot per column, so each element of raccolta is a String() with
            ' FieldCount items.
            ReDim Preserve Dati(Reader.FieldCount - 1)  '// ridimensiono l'array in base al numero di campi
            Do While Reader.Read()                      '// ciclo fin quando leggo il reader
                For i = 0 To Dati.Length - 1            ' ciclo per le reiterazioni dei campi
                    If Reader.IsDBNull(i) Then          ' se campo vuoto
                        Dati(i) = ""
                    Else
                        ' CStr turns any field type into text. For example, a numeric 5 becomes
                        ' "5", and "  AB " is stored as "AB" after the Trim.
                        Dati(i) = CStr(Reader.GetValue(i))    ' valorizzo l'i-simo elemento con il valore dell' i-simo campo
                        Dati(i) = Dati(i).Trim
                    End If
                Next
                raccolta.Add(Dati.Clone)                ' inserisco l'array con il record appena letto nella raccolta
                Array.Clear(Dati, 0, Dati.Length)       ' alla fine resetto l'array
            Loop
        Catch ex As Exception
            ' Without Clone every entry in raccolta would be the same array and would show only
            ' the values of the last row read, because Dati is reused for each row.
            MessageBox.Show(ex.Message, "cOdbcBD - ElencoDati", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not Reader Is Nothing Then
                Reader.Close()
                Reader = Nothing
            End If
            Close()
        End Try
        Return raccolta
    End Function


    ''' <summary>
    ''' Codice trovato su http://support.microsoft.com/kb/319299/it/
    ''' </summary>
    Public Function ExecuteSQLNonQuery(ByVal strSQL() As String) As Integer
        Dim i As Integer
        Dim intRecsAffected As Integer = 0

        ' Create new instances of the connection, transaction, and 
        ' command objects.
        Dim cn As OleDbConnection = _
            New OleDbConnection(Connessione_DB)
        Dim trans As OleDbTransaction = Nothing
        Dim cmd As New OleDbCommand

        Try

            ' Open the database connection.
            cn.Open()

            ' Begin a transaction.
            trans = cn.BeginTransaction

            ' Assign the connection to the command object.
            cmd.Connection = cn

            ' Assign the transaction to the command object.
            cmd.Transaction = trans


            ' With an empty array the loop does not run, the empty transaction is committed and 0
            ' is returned. Otherwise the counts of all the statements are added up.
            For i = 0 To UBound(strSQL)
                ' Assign the insert statement to the command object's command text.
                cmd.CommandText = strSQL(i)

                ' Execute the insert statement.
                intRecsAffected += cmd.ExecuteNonQuery()
            Next
            trans.Commit()

            ' Clean up the connection and command objects
            cmd.Dispose()
            cn.Close()
            cn.Dispose()
            cn = Nothing
            cmd = Nothing

            ' Return the number of records affected.
            ExecuteSQLNonQuery = intRecsAffected
        Catch ex As Exception
            ' An error has occurred. Roll back the transaction.
            Try
                If Not trans Is Nothing Then
                    trans.Rollback()
                End If
            Catch oleEx As OleDbException
                ' The transaction cannot roll back.
                If Not trans.Connection Is Nothing Then
                    MessageBox.Show("Un eccezzione del tipo " & oleEx.GetType.ToString & _
                        " si è verificata durante l'esecuzione di un roll back della " & _
                        "transazione.", "ExecuteSQLNonQuery", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Try

            ' Show the exception message.
            MessageBox.Show(ex.Message, "cOdbcBD - ExecuteSQLNonQuery", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Debug.Print(ex.Message)
            ' Close the connection.
            cn.Close()

            Return 0

        End Try
    End Function

#End Region

End Class

Friend Class cRicerca
#Region "Proprietà"
    Private _Titolo As String
    Public Property TitoloApplicazione() As String
        Get
            Return _Titolo
        End Get
        Set(ByVal value As String)
            _Titolo = value
        End Set
    End Property


    Private _strSQL As String
    Public Property strSQL() As String
        Get
            Return _strSQL
        End Get
        Set(ByVal value As String)
            _strSQL = value
        End Set
    End Property

    Private _strConn As String
    Public Property ConnessioneDb() As String
        Get
            Return _strConn
        End Get
        Set(ByVal value As String)
            _strConn = value
        End Set
    End Property

    Private val() As String
#End Region

#Region "Evento per Delegato"
    Public Event ValoreGenerato(ByVal strVal() As String)

#End Region

#Region "Metodi"
    Public Sub Avvia()
        Dim frm As New frmRicerca             ' form di ricerca
        ' Connection and query are passed through modListView, not through frm, and are assigned
        ' before ShowDialog.
        modListView.strConnessione = ConnessioneDb
        modListView.stringSQL = strSQL      ' stringa sql inserita dall'esterno
        frm.Text = TitoloApplicazione
        frm.ShowDialog()
        If frm.DialogResult = DialogResult.OK Then
            val = frm.Risultato
        Else
            ' On cancel, subscribers receive exactly two empty strings.
            ReDim Preserve val(1)
            val(0) = ""
            val(1) = ""
        End If
        frm.Dispose()

        ' The event is raised whether the dialog was confirmed or cancelled.
        RaiseEvent ValoreGenerato(val)

    End Sub
#End Region

End Class
