''' <summary>
''' Drives the main window through its controls on the seed data that FormTest loads, and checks
''' what each action leaves in the combos, the quantity box, the added-row grid, the material totals
''' and memo, and the one-set view. Each test gets a fresh database and window, so no test sees
''' another's rows. Grid rows come back as '|'-joined cells; in the added-row grid these read as
''' item id, name, batch size, quantity, sets and amount made, where the amount made is sets ×
''' batch.
''' </summary>
Public Class MainWindowTests
    Inherits FormTest

    <Fact>
    Public Sub StartListsEachCategoryWithAMakeableItemOnce()
        ' 武器 holds two makeable items yet is listed once.
        Assert.Equal({"武器", "防具", "素材"}, Items(Main.cmb_CategoryList))
    End Sub

    <Fact>
    Public Sub StartLeavesOutCategoriesWhoseItemsAreAllUnmakeableOrDeleted()
        ' After item 3 is made unmakeable and item 4 is flagged deleted, 防具 and 素材 have nothing
        ' left to list.
        funcDB.funcDB_DoSQL("UPDATE M_Item SET make_flg = 0 WHERE item_id = 3")
        funcDB.funcDB_DoSQL("UPDATE M_Item SET delete_flg = 1 WHERE item_id = 4")
        ' Main was filled before the updates, so a new window is opened to read them.
        Using reopened As New KunshuCalc()
            reopened.Show()
            Assert.Equal({"武器"}, Items(reopened.cmb_CategoryList))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingACategoryListsItsMakeableLiveItems()
        Main.cmb_CategoryList.SelectedIndex = 2
        Assert.Equal({"鉄インゴット"}, Items(Main.cmb_ItemList))
        Main.cmb_CategoryList.SelectedIndex = 0
        Assert.Equal({"鉄の剣", "鋼の剣"}, Items(Main.cmb_ItemList))
    End Sub

    <Fact>
    Public Sub QuantityButtonsAddUpToTheMaximumAndZeroResets()
        ' 1 + 10 + 100 + 1000 + 10000 gives 11111.
        For Each plus In {Main.btn_plus00001, Main.btn_plus00010, Main.btn_plus00100, Main.btn_plus01000, Main.btn_plus10000}
            plus.PerformClick()
        Next
        Assert.Equal(11111D, Main.num_ItemNum.Value)
        ' Two +1 clicks bring Maximum − 2 up to Maximum, and the +10000 click then leaves the
        ' value there instead of going over.
        Main.num_ItemNum.Value = Main.num_ItemNum.Maximum - 2
        Main.btn_plus00001.PerformClick()
        Main.btn_plus00001.PerformClick()
        Main.btn_plus10000.PerformClick()
        Assert.Equal(Main.num_ItemNum.Maximum, Main.num_ItemNum.Value)
        Main.btn_reset00000.PerformClick()
        Assert.Equal(0D, Main.num_ItemNum.Value)
    End Sub

    <Fact>
    Public Sub InputResetGoesBackToTheFirstCategoryItemAndZero()
        Main.cmb_ItemList.SelectedIndex = 1
        Main.num_ItemNum.Value = 5
        Main.btn_Reset.PerformClick()
        Assert.Equal("鉄の剣", Main.cmb_ItemList.Text)
        Assert.Equal(0D, Main.num_ItemNum.Value)
        Assert.Same(Main.cmb_CategoryList, Main.ActiveControl)
        Main.cmb_CategoryList.SelectedIndex = 2
        Main.btn_Reset.PerformClick()
        Assert.Equal("武器", Main.cmb_CategoryList.Text)
    End Sub

    <Fact>
    Public Sub AddingARowFillsTheListTotalsAndMemo()
        ' A quantity of 0 adds no row.
        Add("武器", "鉄の剣", 0)
        Assert.Empty(Rows(Main.dgvListItem))
        ' With recipe 2 flagged deleted, adding 鋼の剣 also adds no row.
        funcDB.funcDB_DoSQL("UPDATE M_Recipe SET delete_flg = 1 WHERE recipe_id = 2")
        Add("武器", "鋼の剣", 5)
        Assert.Empty(Rows(Main.dgvListItem))
        Add("武器", "鉄の剣", 300)
        ' 300 鉄の剣 at a batch of 1 make 300 sets; at 3 ingots and 1 wood per set, that is 900 and
        ' 300.
        Assert.Equal({"1|鉄の剣|1|300|300|300"}, Rows(Main.dgvListItem))
        Assert.Equal({"鉄インゴット (製造可)|900", "木材|300"}, Rows(Main.dgvListMaterial))
        Assert.Equal("鉄インゴット (製造可) 900個, 木材 300個", Main.txtMaterialMemo.Text)
    End Sub

    <Fact>
    Public Sub SetCountIsOneBelowABatchElseTheRoundedQuotient()
        Add("防具", "革の盾", 1)
        Add("防具", "革の盾", 7)
        Add("素材", "鉄インゴット", 25)
        ' 革の盾 comes in batches of 2, so 1 still makes one set (2 made) and 7 makes 3 sets (6
        ' made); 25 鉄インゴット in batches of 10 make 2 sets (20 made).
        Assert.Equal({"3|革の盾|2|1|1|2", "3|革の盾|2|7|3|6", "4|鉄インゴット|10|25|2|20"}, Rows(Main.dgvListItem))
    End Sub

    <Fact>
    Public Sub TotalsSumEveryRowIncludingTheSameItemTwice()
        Add("武器", "鉄の剣", 300)
        Add("武器", "鉄の剣", 300)
        Add("素材", "鉄インゴット", 1000)
        ' Two rows of 300 鉄の剣 need 1800 ingots and 600 wood, and 1000 鉄インゴット are 100 sets needing
        ' 2000 鉄鉱石; the memo writes thousands with commas.
        Assert.Equal({"鉄インゴット (製造可)|1800", "鉄鉱石|2000", "木材|600"}, Rows(Main.dgvListMaterial))
        Assert.Equal("鉄インゴット (製造可) 1,800個, 鉄鉱石 2,000個, 木材 600個", Main.txtMaterialMemo.Text)
    End Sub

    <Fact>
    Public Sub EnterInTheQuantityAddsTheRowThenResetsTheInput()
        Main.cmb_CategoryList.SelectedIndex = 1
        Main.num_ItemNum.Value = 4
        ' 4 革の盾 give 2 sets of 2.
        Raise(Main.num_ItemNum, "OnKeyPress", New KeyPressEventArgs(ControlChars.Cr))
        Assert.Equal({"3|革の盾|2|4|2|4"}, Rows(Main.dgvListItem))
        Assert.Equal("武器", Main.cmb_CategoryList.Text)
        Assert.Equal(0D, Main.num_ItemNum.Value)
    End Sub

    <Fact>
    Public Sub EnteringARowShowsOneSetOfItsMaterials()
        Add("武器", "鉄の剣", 1)
        ' Right after the add, the one-set view already shows 鉄の剣, and it marks a makeable
        ' material 製造可能 where the totals grid uses 製造可.
        Assert.Equal({"鉄インゴット (製造可能)|3", "木材|1"}, Rows(Main.dgvListOneItem))
        Add("武器", "鋼の剣", 1)
        ' Moving the current cell to the second row switches the view to 鋼の剣, which needs 5 ingots
        ' and 2 wood per set.
        Main.dgvListItem.CurrentCell = Main.dgvListItem.Rows(1).Cells(1)
        Assert.Equal("1セット分の材料数 ( 鋼の剣 )", Main.lbl_grvTitle_OneItem.Text)
        Assert.True(Main.lbl_grvTitle_OneItem.Visible)
        Assert.Equal({"鉄インゴット (製造可能)|5", "木材|2"}, Rows(Main.dgvListOneItem))
    End Sub

    <Fact>
    Public Sub RemovingSelectedRowsRebuildsTotalsAndClearsTheSetView()
        Add("武器", "鉄の剣", 1)
        Add("武器", "鋼の剣", 1)
        Add("防具", "革の盾", 2)
        ' The current cell is set first so the one-set view is showing; ClearSelection then leaves
        ' only rows 0 and 2 selected.
        Main.dgvListItem.CurrentCell = Main.dgvListItem.Rows(1).Cells(1)
        Main.dgvListItem.ClearSelection()
        Main.dgvListItem.Rows(0).Selected = True
        Main.dgvListItem.Rows(2).Selected = True
        Main.btn_Delete.PerformClick()
        Assert.Equal({"2|鋼の剣|1|1|1|1"}, Rows(Main.dgvListItem))
        ' Totals are rebuilt from the one row left, a single set of 鋼の剣.
        Assert.Equal({"鉄インゴット (製造可)|5", "木材|2"}, Rows(Main.dgvListMaterial))
        Assert.Equal("鉄インゴット (製造可) 5個, 木材 2個", Main.txtMaterialMemo.Text)
        ' The view is cleared even though its row, the current one, was kept.
        Assert.Empty(Rows(Main.dgvListOneItem))
        Assert.False(Main.lbl_grvTitle_OneItem.Visible)
    End Sub

    <Fact>
    Public Sub ListResetClearsEverythingAndTheInput()
        Add("防具", "革の盾", 2)
        Main.dgvListItem.CurrentCell = Main.dgvListItem.Rows(0).Cells(1)
        Main.num_ItemNum.Value = 9
        Main.btn_ListReset.PerformClick()
        Assert.Empty(Rows(Main.dgvListItem))
        Assert.Empty(Rows(Main.dgvListMaterial))
        Assert.Empty(Rows(Main.dgvListOneItem))
        Assert.Equal("", Main.txtMaterialMemo.Text)
        Assert.False(Main.lbl_grvTitle_OneItem.Visible)
        Assert.Equal("武器", Main.cmb_CategoryList.Text)
        Assert.Equal(0D, Main.num_ItemNum.Value)
    End Sub

    <Fact>
    Public Sub ClickingTheMemoSelectsAllOfIt()
        Add("武器", "鉄の剣", 3)
        Raise(Main.txtMaterialMemo, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("鉄インゴット (製造可) 9個, 木材 3個", Main.txtMaterialMemo.SelectedText)
    End Sub

    <Fact>
    Public Sub ClosingAsksAndOnlyOkCloses()
        ' Cancel on the closing confirmation keeps the window open; OK closes and disposes it.
        Using New Dialogs("Cancel")
            Main.Close()
        End Using
        Assert.False(Main.IsDisposed)
        Using New Dialogs("OK")
            Main.Close()
        End Using
        Assert.True(Main.IsDisposed)
    End Sub
End Class
