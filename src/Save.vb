''' <summary>
''' Saves the rows of the owning KunshuCalc form's item grid to table T_SaveData under a chosen
''' name, lists saved sets, and loads or deletes a chosen set. A set is identified by its save_name
''' and regist_date pair. Saving stamps every row with the same pair, the list groups by it, and
''' load and delete filter on it. Deleting only sets delete_flg, so the list and load queries read
''' only rows with delete_flg = 0. Each handler casts Owner to KunshuCalc, so the form must be shown
''' with such an owner.
''' </summary>
Public Class Save

    ' セーブ処理
    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click

        Dim kc As KunshuCalc = Owner
        If kc.dgvListItem.Rows.Count = 0 Then
            Exit Sub
        End If

        ' The default name is the first row's item name plus the current time, offered as the
        ' prompt's initial text.
        Dim saveName As String = kc.dgvListItem.Rows(0).Cells("col_ItemName").Value & " " & Now.ToString("yyyy/MM/dd HH:mm:ss")
        ' Loops until the trimmed name is 1 to 50 characters long. A name that is too long brings
        ' the prompt back with that text as its default. An empty name ends the save, and a
        ' cancelled InputBox also gives an empty name.
        While (True)
            saveName = InputBox("保存名を入力してください。", "保存名入力", saveName)
            saveName = Trim(saveName)

            If saveName.Length() > 50 Then
                MsgBox("文字数が多すぎます。" & vbCrLf & "50文字以内で入力してください。", , "データ保存")
                Continue While
            ElseIf saveName.Length() = 0 Then
                MsgBox("セーブを中断しました。", , "データ保存")
                Exit Sub
            End If
            Exit While
        End While

        If MsgBox("一覧表示中のデータを" & vbCrLf & "データ名「" & saveName & "」" & vbCrLf & "で保存しますが、よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.Question, "データ保存") <> MsgBoxResult.Ok Then
            MsgBox("セーブを中断しました。", , "データ保存")
            Exit Sub
        End If

        ' INSERT処理
        Dim sql As String = Nothing
        Dim sqlParams As New ArrayList
        Dim rowList As ArrayList = New ArrayList
        For rowCnt = 0 To kc.dgvListItem.Rows.Count - 1
            ' Holds one string per cell in grid column order, which must line up with the table
            ' columns that follow save_name in the INSERT.
            Dim colList(kc.dgvListItem.Rows(rowCnt).Cells.Count - 1) As String
            For colCnt = 0 To kc.dgvListItem.Rows(rowCnt).Cells.Count - 1
                colList(colCnt) = kc.dgvListItem.Rows(rowCnt).Cells(colCnt).Value
                ' Column 1 becomes a quoted SQL literal with inner quotes doubled, so a'b becomes
                ' 'a''b'. The other cells go into the SQL text unquoted.
                If colCnt = 1 Then
                    ' 配列1はName列なのでシングルクォーテーション追加。
                    colList(colCnt) = "'" & Replace(colList(colCnt), "'", "''") & "'"
                End If
            Next
            rowList.Add(colList)
        Next

        ' Taken once, so every row of this save shares the same timestamp, which later identifies
        ' the set together with the name.
        Dim registDate As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
        sqlParams.Add(New Object() {DbType.String, saveName})
        sqlParams.Add(New Object() {DbType.String, registDate})
        For rowCnt2 = 0 To rowList.Count - 1
            ' For a row with cells 5, 'x' and 2, this builds INSERT INTO T_SaveData VALUES ( NULL,
            ' @p0, 5, 'x', 2, 0, @p1, NULL ), with 0 as the not-deleted flag.
            sql = "INSERT INTO T_SaveData VALUES ( " & _
            "NULL" & _
            ", @p0" & _
            ", " & Join(CType(rowList(rowCnt2), String()), ", ") & _
            ", " & _
                "0" & _
            ", @p1" & _
            ", NULL )"
            funcDB.funcDB_DoSQL(sql, sqlParams)
        Next

        MsgBox("データをセーブしました。", , "データ保存")

        ' 再描画
        Save_Load(Nothing, Nothing)

    End Sub

    ' ロード処理
    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click

        If dgvSaveList.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' Exactly one row must be selected, but the values below are read from CurrentRow.
        If dgvSaveList.SelectedRows.Count <> 1 Then
            Exit Sub
        End If

        If MsgBox("一覧表示中のものはクリアされますが、" & vbCrLf & "選択中のデータをロードしてもよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.Question, "データ読込") <> MsgBoxResult.Ok Then
            MsgBox("ロードを中断しました。", , "データ読込")
            Exit Sub
        End If

        ' ポインタズレるので現状成り行き
        Dim kc As KunshuCalc = Owner

        Dim sql As String = Nothing
        Dim sqlParams As New ArrayList

        sql = "SELECT item_id, item_name, item_num, item_set, item_setnum, item_numsum" & _
              " FROM T_SaveData" & _
              " WHERE save_name = @p0" & _
              " and regist_date = @p1" & _
              " and delete_flg = 0" & _
              " ORDER BY item_id"

        sqlParams.Add(New Object() {DbType.String, Trim(dgvSaveList.CurrentRow.Cells("col_SaveName").Value)})
        ' Slashes are replaced with dashes so the shown date matches the yyyy-MM-dd form written
        ' at save time.
        sqlParams.Add(New Object() {DbType.String, Replace(Trim(dgvSaveList.CurrentRow.Cells("col_SaveDate").Value), "/", "-")})

        Dim obj As Object = funcDB.funcDB_DoSelect(sql, sqlParams)
        ' Any result other than a DataTable leaves the item grid untouched and shows no message.
        If obj.GetType() = GetType(DataTable) Then
            Dim dt As DataTable = obj

            ' The list is cleared first, so the loaded set replaces what was shown instead of
            ' adding to it. doCalc then runs once, after all rows are in.
            kc.btn_ListReset_Click(Nothing, Nothing)

            For rowCnt = 0 To dt.Rows.Count - 1
                ' The SELECT's column order must match the grid's column order. The cells are
                ' filled before the row is added, so RowEnter reads its values under Mono too.
                Dim row As New DataGridViewRow
                row.CreateCells(kc.dgvListItem, dt.Rows(rowCnt).ItemArray)
                kc.dgvListItem.Rows.Add(row)
            Next

            kc.doCalc()

            MsgBox("データをロードしました。", , "データ読込")
        End If

    End Sub

    ' 再描画
    Private Sub Save_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is cleared first because this runs again after each save and delete to refresh
        ' the list.
        dgvSaveList.Rows.Clear()

        ' ポインタズレるので現状成り行き
        Dim kc As KunshuCalc = Owner

        Dim sql As String = Nothing
        Dim sqlParams As ArrayList = Nothing

        sql = "SELECT save_name, regist_date" & _
            " FROM T_SaveData" & _
            " WHERE delete_flg = 0" & _
            " GROUP BY save_name, regist_date" & _
            " ORDER BY regist_date "

        Dim obj As Object = funcDB.funcDB_DoSelect(sql, sqlParams)
        If obj.GetType() = GetType(DataTable) Then
            Dim dt As DataTable = obj

            For rowCnt = 0 To dt.Rows.Count - 1
                ' Each row carries save_name and then regist_date, filling the grid's columns in
                ' that order.
                dgvSaveList.Rows.Add(dt.Rows(rowCnt).ItemArray)
            Next
        End If
    End Sub

    ' 削除処理
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click

        If dgvSaveList.Rows.Count <= 0 Then
            Exit Sub
        End If
        If dgvSaveList.SelectedRows.Count <> 1 Then
            Exit Sub
        End If

        If MsgBox("選択中のデータを削除してもよろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.Question, "データ削除") <> MsgBoxResult.Ok Then
            Exit Sub
        End If

        ' ポインタズレるので現状成り行き
        Dim kc As KunshuCalc = Owner

        Dim sql As String = Nothing
        Dim sqlParams As New ArrayList
        sql = "UPDATE T_SaveData SET delete_flg = 1, delete_date = '" & Now.ToString("yyyy/MM/dd HH:mm:ss") & "' " & _
              "WHERE save_name = @p0 and regist_date = @p1 "
        sqlParams.Add(New Object() {DbType.String, Trim(dgvSaveList.CurrentRow.Cells("col_SaveName").Value)})
        sqlParams.Add(New Object() {DbType.String, Replace(Trim(dgvSaveList.CurrentRow.Cells("col_SaveDate").Value), "/", "-")})
        funcDB.funcDB_DoSQL(sql, sqlParams)

        MsgBox("データを削除しました。", , "データ削除")

        ' 再描画
        Save_Load(Nothing, Nothing)
    End Sub

    ' ダブルクリックてロード
    Private Sub dgvSaveList_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvSaveList.CellMouseDoubleClick
        ' Reuses the load button's path, including its selection check and confirmation.
        btn_Load_Click(Nothing, Nothing)
    End Sub

    ' 閉じる時に破棄
    Private Sub Save_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form is disposed on close, so this instance cannot be shown again.
        Me.Dispose()
    End Sub
End Class
