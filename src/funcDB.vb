' Runs SQL against the SQLite file kunshu.db beside the executable: funcDB_DoSelect returns query
' rows as a DataTable, and funcDB_DoSQL runs statements without reading rows. Each call opens and
' closes its own connection, so calls share no state. Errors are shown in a message box and False
' is returned.
Imports System.Data.SQLite

Module funcDB
    Public Function funcDB_DoSelect(ByVal strSql As String, _
                                    Optional ByVal sqlParams As ArrayList = Nothing)
        Dim adoCom As SQLiteCommand = Nothing
        Dim adoCon As New SQLiteConnection
        Dim adoRes As SQLiteDataReader = Nothing
        Dim dt As New DataTable

        Try
            adoCon.ConnectionString = "Version=3;Data Source=" & IO.Path.Combine(Application.StartupPath, "kunshu.db") & ";"
            adoCon.Open()
            adoCom = adoCon.CreateCommand

            adoCom.Parameters.Clear()
            If sqlParams IsNot Nothing Then
                ' The list position names each placeholder, so the first pair binds @p0. Element 0
                ' of a pair goes to Parameters.Add, and element 1 becomes the value.
                For i As Integer = 0 To sqlParams.Count - 1
                    adoCom.Parameters.Add("@p" & i, sqlParams(i)(0)).Value = sqlParams(i)(1)
                Next
            End If
            adoCom.CommandText = strSql
            adoRes = adoCom.ExecuteReader
            ' Load reads every row before Finally closes the reader and the connection, so the
            ' table outlives them.
            dt.Load(adoRes)
            Return dt
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Callers get False here instead of a DataTable and must check the result's type.
            Return False
        Finally
            If adoRes IsNot Nothing Then adoRes.Close()
            If adoCom IsNot Nothing Then adoCom.Dispose()
            If adoCon IsNot Nothing Then adoCon.Close() : adoCon.Dispose()
        End Try
    End Function

    Public Function funcDB_DoSQL(ByVal strSql As String, _
                                 Optional ByVal sqlParams As ArrayList = Nothing)
        Dim adoCom As SQLiteCommand = Nothing
        Dim adoCon As New SQLiteConnection

        Try
            adoCon.ConnectionString = "Version=3;Data Source=" & IO.Path.Combine(Application.StartupPath, "kunshu.db") & ";"
            adoCon.Open()
            adoCom = adoCon.CreateCommand

            adoCom.Parameters.Clear()
            If sqlParams IsNot Nothing Then
                For i As Integer = 0 To sqlParams.Count - 1
                    adoCom.Parameters.Add("@p" & i, sqlParams(i)(0)).Value = sqlParams(i)(1)
                Next
            End If
            adoCom.CommandText = strSql
            adoCom.ExecuteNonQuery()

            ' The affected-row count from ExecuteNonQuery is discarded.
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            If adoCom IsNot Nothing Then adoCom.Dispose()
            If adoCon IsNot Nothing Then adoCon.Close() : adoCon.Dispose()
        End Try
    End Function
End Module
