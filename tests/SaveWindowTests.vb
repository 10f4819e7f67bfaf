''' <summary>
''' Drives the save window opened from the main window, with saves inserted straight into T_SaveData
''' or made through the save button, and every prompt answered through Dialogs. The tests check that
''' the list shows each live save name once, oldest first. They also check what saving stores and
''' when it stops, and that loading and deleting act only after confirmation.
''' </summary>
Public Class SaveWindowTests
    Inherits FormTest

    ''' <summary>
    ''' The column order matches the '|'-joined strings the tests expect, with delete_flg last.
    ''' </summary>
    Private Const SavedRows As String = "SELECT save_name, item_id, item_name, item_num, item_set, item_setnum, item_numsum, delete_flg FROM T_SaveData ORDER BY save_id"

    Private Function OpenSaves() As Save
        Main.btn_SaveOption.PerformClick()
        ' The save window is owned by the main window, and Single fails unless exactly one is
        ' open.
        Return Main.OwnedForms.OfType(Of Save)().Single()
    End Function

    Private Shared Sub Choose(saves As Save, name As String)
        ' Single also fails if the name is listed twice.
        Dim row As DataGridViewRow = saves.dgvSaveList.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(0).Value) = name)
        saves.dgvSaveList.CurrentCell = row.Cells(0)
    End Sub

    Private Shared Sub AddSaves()
        ' 前 has two rows sharing a timestamp, 消 is flagged deleted, and 後 is inserted first but
        ' dated later.
        funcDB.funcDB_DoSQL("INSERT INTO T_SaveData (save_name, item_id, item_name, item_num, item_set, item_setnum, item_numsum, delete_flg, regist_date) VALUES " &
            "('後', 1, '鉄の剣', 1, 5, 5, 5, 0, '2026-02-01 10:00:00'), " &
            "('前', 1, '鉄の剣', 1, 3, 3, 3, 0, '2026-01-01 10:00:00'), " &
            "('前', 2, '鋼の剣', 1, 4, 4, 4, 0, '2026-01-01 10:00:00'), " &
            "('消', 1, '鉄の剣', 1, 1, 1, 1, 1, '2026-01-15 10:00:00')")
    End Sub

    <Fact>
    Public Sub OpeningListsLiveSavesOnceOldestFirst()
        AddSaves()
        ' 前 comes first by date despite being inserted later, appears once for two rows, and 消 is
        ' left out.
        Assert.Equal({"前|2026-01-01 10:00:00", "後|2026-02-01 10:00:00"}, Rows(OpenSaves().dgvSaveList))
    End Sub

    <Fact>
    Public Sub SavingStoresEveryRowUnderTheOfferedNameAndOneTimestamp()
        Add("武器", "鉄の剣", 300)
        Add("防具", "革の盾", 7)
        Dim saves As Save = OpenSaves()
        ' The first OK takes the offered name; the other two answer the two データ保存 dialogs that
        ' follow.
        Using New Dialogs("OK", "OK", "OK")
            saves.btn_Save.PerformClick()
        End Using
        Dim name As String = CStr(saves.dgvSaveList.Rows(0).Cells(0).Value)
        Assert.Matches("^鉄の剣 \d{4}/\d\d/\d\d \d\d:\d\d:\d\d$", name)
        Assert.Equal({name & "|1|鉄の剣|1|300|300|300|0", name & "|3|革の盾|2|7|3|6|0"}, Query(SavedRows))
        ' One distinct pair means every row got the same regist_date, the one the list shows.
        Assert.Equal({name & "|" & CStr(saves.dgvSaveList.Rows(0).Cells(1).Value)}, Query("SELECT DISTINCT save_name, regist_date FROM T_SaveData"))
    End Sub

    <Fact>
    Public Sub ANameOverFiftyCharactersAfterTrimmingIsAskedAgain()
        Add("武器", "鉄の剣", 1)
        Dim fifty As New String("名"c, 50)
        ' 51 characters bring a データ保存 dialog and the name prompt again; 50 with surrounding spaces
        ' pass once trimmed, and the trimmed name is stored.
        Using answered As New Dialogs(fifty & "名", "OK", "  " & fifty & "  ", "OK", "OK")
            OpenSaves().btn_Save.PerformClick()
            Assert.Equal({"保存名入力", "データ保存", "保存名入力", "データ保存", "データ保存"}, answered.Captions)
        End Using
        Assert.Equal({fifty}, Query("SELECT save_name FROM T_SaveData"))
    End Sub

    <Fact>
    Public Sub SavingAbortsOnAnEmptyListABlankNameCancelOrARefusal()
        Dim saves As Save = OpenSaves()
        Using answered As New Dialogs()
            saves.btn_Save.PerformClick()
            ' With no rows, no dialog opens at all.
            Assert.Empty(answered.Captions)
        End Using
        Add("武器", "鉄の剣", 1)
        For Each answers In {New Object() {"   ", "OK"}, New Object() {"Cancel", "OK"}, New Object() {"名", "Cancel", "OK"}}
            Using answered As New Dialogs(answers)
                saves.btn_Save.PerformClick()
                ' Each case must open exactly as many dialogs as it has answers.
                Assert.Equal(answers.Length, answered.Captions.Count)
            End Using
        Next
        Assert.Empty(Query(SavedRows))
        Assert.Empty(Rows(saves.dgvSaveList))
    End Sub

    <Fact>
    Public Sub LoadingAfterConfirmationReplacesTheListAndRebuildsTotals()
        AddSaves()
        Add("防具", "革の盾", 2)
        Dim saves As Save = OpenSaves()
        Choose(saves, "前")
        ' Cancel on the load confirmation keeps the current list as it was.
        Using New Dialogs("Cancel", "OK")
            saves.btn_Load.PerformClick()
        End Using
        Assert.Equal({"3|革の盾|2|2|1|2"}, Rows(Main.dgvListItem))
        Using New Dialogs("OK", "OK")
            ' Double-clicking row 0, which is 前 as the oldest save, loads it after confirmation.
            Raise(saves.dgvSaveList, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(0, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
        End Using
        Assert.Equal({"1|鉄の剣|1|3|3|3", "2|鋼の剣|1|4|4|4"}, Rows(Main.dgvListItem))
        ' 3 sets of 鉄の剣 (3 ingots and 1 wood each) and 4 of 鋼の剣 (5 and 2 each) give 29 ingots and
        ' 11 wood.
        Assert.Equal("鉄インゴット (製造可) 29個, 木材 11個", Main.txtMaterialMemo.Text)
    End Sub

    <Fact>
    Public Sub DeletingAfterConfirmationFlagsTheSaveAndUnlistsIt()
        AddSaves()
        Dim saves As Save = OpenSaves()
        Choose(saves, "前")
        Using New Dialogs("OK", "OK")
            saves.btn_Delete.PerformClick()
        End Using
        Assert.Equal({"後|2026-02-01 10:00:00"}, Rows(saves.dgvSaveList))
        ' Both 前 rows get delete_flg 1 and a delete_date, while 消 keeps its null delete_date.
        Assert.Equal({"前|1", "前|1"}, Query("SELECT save_name, delete_flg FROM T_SaveData WHERE delete_date IS NOT NULL"))
    End Sub
End Class
