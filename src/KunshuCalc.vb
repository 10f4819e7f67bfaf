' Lets the user pick a category and a craftable item, enter a quantity, and add rows to a list
' grid. Each added row records how many recipe sets cover that quantity. After every add or
' delete, doCalc rebuilds the summed material list and a copyable text memo from all listed rows.
' Entering a list row shows the materials for one set. Every query goes through funcDB_DoSelect,
' and each caller checks the type of the result before casting it to a DataTable.
Imports System.Data
Public Class KunshuCalc

    Private Sub KunshuCalc_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'カテゴリー情報取得

        Dim sqlSelect As String = Nothing
        Dim result As Object
        Dim data As DataTable

        ' GROUP BY makes each category appear once, and only if it has at least one non-deleted
        ' item with make_flg = 1.
        sqlSelect = "SELECT C.category_id, C.category_name "
        sqlSelect &= "FROM M_category AS C "
        sqlSelect &= "INNER JOIN M_Item AS I "
        sqlSelect &= "ON C.category_id = I.category_id "
        sqlSelect &= "WHERE I.make_flg = 1 "
        sqlSelect &= "AND C.delete_flg = 0 "
        sqlSelect &= "AND I.delete_flg = 0 "
        sqlSelect &= "GROUP BY C.category_id"
        sqlSelect &= "; "

        result = funcDB_DoSelect(sqlSelect, Nothing)

        ' A Boolean result is treated as a failed query, so the combo is left unbound.
        If result.GetType <> GetType(Boolean) Then
            data = CType(result, DataTable)
            '-- コンボボックスにデータ格納
            With cmb_CategoryList
                ' ValueMember is set before DataSource, so the SelectedIndexChanged raised by
                ' binding reads category_id from SelectedValue rather than a row object.
                .ValueMember = "category_id"
                .DisplayMember = "category_name"
                .DataSource = data
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever the category changes, including during the initial bind, and rebinds the item
    ''' combo to that category's craftable items.
    ''' </summary>
    Private Sub cmb_CategoryList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_CategoryList.SelectedIndexChanged
        cmb_ItemList.Text = ""

        'カテゴリーに見合ったアイテム情報を取得
        Dim sqlSelect As String = Nothing
        Dim sqlParam As ArrayList
        Dim result As Object
        Dim data As DataTable

        sqlParam = New ArrayList
        sqlSelect = "SELECT I.item_id, I.item_name "
        sqlSelect &= "FROM M_Item as I "
        sqlSelect &= "WHERE I.category_id = @p0 "
        sqlSelect &= "AND I.make_flg = 1 "
        sqlSelect &= "AND I.delete_flg = 0"
        sqlSelect &= "; "

        sqlParam.Clear()
        ' @p0 is bound from the category id, with the SQL type given first in the pair.
        sqlParam.Add(New Object() {SqlDbType.Int, cmb_CategoryList.SelectedValue})

        result = funcDB_DoSelect(sqlSelect, sqlParam)

        If result.GetType <> GetType(Boolean) Then
            data = CType(result, DataTable)
            '-- コンボボックスにデータ格納
            With cmb_ItemList
                .ValueMember = "item_id"
                .DisplayMember = "item_name"
                .DataSource = data
            End With
        End If
    End Sub

    ''' <summary>
    ''' Changing the category index can raise SelectedIndexChanged, which reloads the item list
    ''' before index 0 is chosen in it.
    ''' </summary>
    Private Sub btn_Reset_Click(sender As System.Object, e As System.EventArgs) Handles btn_Reset.Click
        '入力リセット
        cmb_CategoryList.SelectedIndex = 0
        cmb_ItemList.SelectedIndex = 0
        num_ItemNum.Value = 0
        cmb_CategoryList.Focus()
    End Sub

    Private Sub btn_reset00000_Click(sender As System.Object, e As System.EventArgs) Handles btn_reset00000.Click
        '該当数値をリセット
        num_ItemNum.Value = 0
    End Sub

    ''' <summary>
    ''' The guard skips the step entirely rather than clamping, because a NumericUpDown rejects a
    ''' Value above Maximum. For example, with a Maximum of 99999 and a Value of 95000, the +10000
    ''' button does nothing.
    ''' </summary>
    Private Sub btn_plus00001_Click(sender As System.Object, e As System.EventArgs) Handles btn_plus00001.Click
        '該当数値をプラス１
        If num_ItemNum.Value + 1 <= num_ItemNum.Maximum Then
            num_ItemNum.Value += 1
        End If
    End Sub

    Private Sub btn_plus00010_Click(sender As System.Object, e As System.EventArgs) Handles btn_plus00010.Click
        '該当数値をプラス１０
        If num_ItemNum.Value + 10 <= num_ItemNum.Maximum Then
            num_ItemNum.Value += 10
        End If
    End Sub
    Private Sub btn_plus00100_Click(sender As System.Object, e As System.EventArgs) Handles btn_plus00100.Click
        '該当数値をプラス１００
        If num_ItemNum.Value + 100 <= num_ItemNum.Maximum Then
            num_ItemNum.Value += 100
        End If

    End Sub

    Private Sub btn_plus01000_Click(sender As System.Object, e As System.EventArgs) Handles btn_plus01000.Click
        '該当数値をプラス１０００
        If num_ItemNum.Value + 1000 <= num_ItemNum.Maximum Then
            num_ItemNum.Value += 1000
        End If
    End Sub

    Private Sub btn_plus10000_Click(sender As System.Object, e As System.EventArgs) Handles btn_plus10000.Click
        '該当数値をプラス10000
        If num_ItemNum.Value + 10000 <= num_ItemNum.Maximum Then
            num_ItemNum.Value += 10000
        End If
    End Sub

    ''' <summary>
    ''' Adds one list row for the selected item and quantity, then recalculates the material totals.
    ''' </summary>
    Private Sub btn_Submit_Click(sender As System.Object, e As System.EventArgs) Handles btn_Submit.Click
        'Gridに格納

        Dim sqlSelect As String = Nothing
        Dim sqlParam As ArrayList
        Dim result As Object
        Dim data As DataTable

        ' ♪03 Sta
        '「数値」が０の場合は持たない
        If num_ItemNum.Value <= 0 Then
            Exit Sub
        End If
        ' ♪03 End


        '選択したアイテム最新情報の取得
        sqlParam = New ArrayList
        sqlSelect = "SELECT R.recipe_id, I.item_name, R.item_num, "
        ' The quantity is written into the SQL text as a literal, so item_nums echoes it, while
        ' the item id is bound as @p0.
        sqlSelect &= num_ItemNum.Value & " AS item_nums, "
        ' item_set is the number of recipe batches. A ratio under 1 gives 1 batch; otherwise 0.5
        ' is subtracted and the result rounded. For example, a ratio of 2.7 gives ROUND(2.2) = 2,
        ' and a ratio of 0.4 gives 1.
        sqlSelect &= "ROUND( CASE WHEN (" & num_ItemNum.Value & "/ R.item_num ) < 1.0 THEN 1 ELSE (" & num_ItemNum.Value & "/ R.item_num ) -0.5 END ) AS item_set, "
        ' item_setnum is the amount actually produced: batches times the per-batch yield. With 2
        ' batches of item_num 10, it is 20.
        sqlSelect &= "ROUND( CASE WHEN (" & num_ItemNum.Value & "/ R.item_num ) < 1.0 THEN 1 ELSE (" & num_ItemNum.Value & "/ R.item_num ) -0.5 END ) * R.item_num AS item_setnum "
        sqlSelect &= "FROM M_Recipe AS R "
        sqlSelect &= "INNER JOIN M_Item AS I "
        sqlSelect &= "ON R.item_id = I.item_id "
        sqlSelect &= "WHERE R.item_id = @p0 "
        sqlSelect &= "AND R.delete_flg = 0 "
        sqlSelect &= "AND I.delete_flg = 0"
        sqlSelect &= "; "

        sqlParam.Clear()
        sqlParam.Add(New Object() {SqlDbType.Int, cmb_ItemList.SelectedValue})

        result = funcDB_DoSelect(sqlSelect, sqlParam)

        If result.GetType = GetType(System.Data.DataTable) Then
            data = CType(result, DataTable)
            ' No item selected, or the item has no live recipe: nothing to add.
            If data.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Only the first result row is added. Its column order (recipe_id, item_name,
            ' item_num, item_nums, item_set, item_setnum) must match the grid's column order from
            ' col_RecipeNo to col_ItemNumSum. The cells are filled before the row is added, so
            ' RowEnter, which Mono raises as the first row is added, reads its values.
            Dim row As New DataGridViewRow
            row.CreateCells(dgvListItem, data.Rows(0).ItemArray)
            dgvListItem.Rows.Add(row)

            doCalc()

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the material totals from every row in dgvListItem, so it must run after any change
    ''' to that grid.
    ''' </summary>
    Sub doCalc()
        Dim i As Integer

        ' The outputs are cleared before the empty check, so removing the last list row also
        ' empties the material grid and the memo.
        dgvListMaterial.Rows.Clear()
        txtMaterialMemo.Clear()
        Dim sqlSelectList As String = Nothing
        Dim sqlParamList As ArrayList
        Dim resultList As Object
        Dim dataList As DataTable
        Dim memo As String

        ' ♪06 Sta
        If dgvListItem.Rows.Count <= 0 Then
            Exit Sub
        End If

        ' ♪06 End

        sqlParamList = New ArrayList
        ' The outer query sums the per-row costs for each material name. For example, if material
        ' X costs 4 per set and two rows have 2 and 3 sets, material_sum is 8 + 12 = 20.
        sqlSelectList = "SELECT item_name, SUM(material_cost) AS material_sum FROM ( "
        For i = 0 To dgvListItem.Rows.Count - 1 Step 1
            ' Each list row adds a subselect that multiplies material costs by that row's
            ' col_ItemSet. Its recipe id is bound as @p plus the row index.
            sqlSelectList += "SELECT I.item_id, " & _
                            "CASE WHEN I.make_flg = 1 THEN I.item_name || ' (製造可)' ELSE I.item_name END AS item_name, " & _
                            "M.material_cost * " & dgvListItem.Rows(i).Cells("col_ItemSet").Value & " AS material_cost " & _
                            "FROM M_Material AS M " & _
                            "INNER JOIN M_Item AS I ON I.item_id = M.material_id, " & _
                            "M_Recipe AS R " & _
                            "WHERE R.recipe_id = @p" & i & " " & _
                            "AND R.recipe_id = M.recipe_id " & _
                            "AND R.delete_flg = 0 " & _
                            "AND I.delete_flg = 0 " & _
                            "AND M.delete_flg = 0 "

            ' UNION ALL joins the subselects without removing duplicates, which keeps identical
            ' contributions from different rows in the sum.
            If i <> dgvListItem.Rows.Count - 1 Then
                sqlSelectList += " UNION ALL "
            End If

            ' Parameters are added in row order, so list position i matches the placeholder @p i.
            sqlParamList.Add(New Object() {SqlDbType.Int, dgvListItem.Rows(i).Cells("col_RecipeNo").Value})
        Next
        sqlSelectList += " ) GROUP BY item_name ORDER BY item_id"

        resultList = funcDB_DoSelect(sqlSelectList, sqlParamList)

        'メモ用文字列
        memo = ""

        If resultList.GetType() = GetType(DataTable) Then
            dataList = CType(resultList, DataTable)

            For i = 0 To dataList.Rows.Count - 1 Step 1
                ' The result columns, name then sum, fill the material grid's columns in order.
                dgvListMaterial.Rows.Add(dataList.Rows(i).ItemArray)

                'メモ用文字格納

                memo += dataList.Rows(i).ItemArray(0).ToString + " " + String.Format("{0:#,##0}", CInt(dataList.Rows(i).ItemArray(1).ToString)) & "個"

                If i <> dataList.Rows.Count - 1 Then
                    memo += ", "
                End If

            Next

            txtMaterialMemo.Text = memo

        End If


    End Sub

    ''' <summary>
    ''' Shows the per-set materials of the entered row, indexed by e.RowIndex, and hides the title
    ''' when the list is empty.
    ''' </summary>
    Private Sub dgvListItem_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvListItem.RowEnter

        Dim i As Integer
        Dim sqlSelect As String = Nothing
        Dim sqlParam As ArrayList
        Dim result As Object
        Dim data As DataTable

        ' The previous row's materials are cleared first, so a failed query leaves the grid empty
        ' rather than stale.
        dgvListOneItem.Rows.Clear()

        lbl_grvTitle_OneItem.Visible = False

        If dgvListItem.Rows.Count > 0 Then


            If dgvListItem.CurrentRow Is Nothing Then
                Exit Sub
            End If


            lbl_grvTitle_OneItem.Text = "1セット分の材料数 ( " & dgvListItem.Rows(e.RowIndex).Cells("col_ItemName").Value & " )"
            lbl_grvTitle_OneItem.Visible = True


            'アイテムに見合った材料取得
            sqlParam = New ArrayList
            sqlSelect = "SELECT CASE WHEN I.make_flg = 1 THEN I.item_name || ' (製造可能)' ELSE I.item_name END AS item_name, M.material_cost "
            sqlSelect &= "FROM M_Material AS M "
            sqlSelect &= "INNER JOIN M_Item AS I ON I.item_id = M.material_id, M_Recipe AS R "
            sqlSelect &= "WHERE R.recipe_id = @p0 "
            sqlSelect &= "AND R.recipe_id = M.recipe_id "
            sqlSelect &= "AND R.delete_flg = 0 "
            sqlSelect &= "AND I.delete_flg = 0 "
            sqlSelect &= "AND M.delete_flg = 0 "
            sqlSelect &= "ORDER BY I.item_id "

            ' The recipe id comes from the entered row's col_RecipeNo cell, which btn_Submit_Click
            ' fills before adding the row.
            sqlParam.Add(New Object() {SqlDbType.Int, dgvListItem.Rows(e.RowIndex).Cells("col_RecipeNo").Value})

            result = funcDB_DoSelect(sqlSelect, sqlParam)
            If result.GetType = GetType(System.Data.DataTable) Then
                data = CType(result, DataTable)
                For i = 0 To data.Rows.Count - 1
                    dgvListOneItem.Rows.Add(data.Rows(i).ItemArray)
                Next
            End If


        End If

    End Sub

    Sub btn_ListReset_Click(sender As System.Object, e As System.EventArgs) Handles btn_ListReset.Click
        '一覧リセット
        dgvListItem.Rows.Clear()
        dgvListMaterial.Rows.Clear()
        dgvListOneItem.Rows.Clear()

        lbl_grvTitle_OneItem.Visible = False

        txtMaterialMemo.Clear()

        ' The inputs are reset through the same handler the Reset button uses.
        btn_Reset_Click(Nothing, Nothing)
    End Sub

    Private Sub btn_Delete_Click(sender As System.Object, e As System.EventArgs) Handles btn_Delete.Click
        ' Rows are removed one at a time from the selection, and the totals are recalculated once
        ' at the end.
        For Each dgvRow As DataGridViewRow In dgvListItem.SelectedRows
            dgvListItem.Rows.Remove(dgvRow)
        Next

        ' The per-set detail is cleared, since the entered row may have been deleted.
        dgvListOneItem.Rows.Clear()
        lbl_grvTitle_OneItem.Visible = False
        doCalc()
    End Sub

    Private Sub btn_SaveOption_Click(sender As System.Object, e As System.EventArgs) _
        Handles btn_SaveOption.Click
        ' The Save form opens modeless and owned by this form, so both stay usable.
        Dim SubForm As New Save()
        SubForm.StartPosition = FormStartPosition.CenterParent
        SubForm.Owner = Me
        SubForm.Show()
    End Sub

    Private Sub num_ItemNum_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles num_ItemNum.KeyPress
        ' Enter submits the current quantity and then resets the inputs for the next entry.
        If e.KeyChar = ControlChars.Cr Then
            btn_Submit_Click(Nothing, Nothing)
            btn_Reset_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub KunshuCalc_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim myResult As Integer

        myResult = MsgBox("製造精霊を終了してもよろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, "製造精霊")

        ' Closing is cancelled unless the user confirms with OK.
        If myResult <> MsgBoxResult.Ok Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub
    Private Sub txtMaterialMemo_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles txtMaterialMemo.MouseClick
        ' Selecting all on click lets the memo be copied in one step.
        txtMaterialMemo.SelectAll()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'サブFormのインスタンスを生成
        Dim instSubForm As New About() ' サブフォームのインスタンスを生成
        instSubForm.Owner = Me

        'サブFormの表示
        instSubForm.ShowDialog()
        ' ShowDialog does not dispose the form on close, so it is disposed here after the dialog
        ' returns.
        instSubForm.Dispose()
    End Sub

End Class
