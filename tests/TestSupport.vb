Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives each test a kunshu.db fresh from kunshu.sql, where funcDB looks for it, and the main window
''' opened on it as the program opens it.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Main As KunshuCalc
    Private ReadOnly dbPath As String = IO.Path.Combine(Application.StartupPath, "kunshu.db")

    Protected Sub New()
        IO.File.Delete(dbPath)
        funcDB.funcDB_DoSQL(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "kunshu.sql")))
        Main = New KunshuCalc()
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        IO.File.Delete(dbPath)
    End Sub

    Protected Shared Function Query(sql As String) As String()
        Return CType(funcDB.funcDB_DoSelect(sql), DataTable).Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    Protected Shared Function Rows(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).ToArray()
    End Function

    Protected Shared Function Items(combo As ComboBox) As String()
        Return combo.Items.Cast(Of Object)().Select(Function(i) combo.GetItemText(i)).ToArray()
    End Function

    ''' <summary>Raises a control's event as the user's action would, through its On... method.</summary>
    Protected Shared Sub Raise(control As Control, onEvent As String, args As EventArgs)
        control.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {args})
    End Sub

    ''' <summary>Chooses a category and an item by name, sets the quantity and adds the row.</summary>
    Protected Sub Add(category As String, item As String, quantity As Integer)
        Main.cmb_CategoryList.SelectedIndex = Array.IndexOf(Items(Main.cmb_CategoryList), category)
        Main.cmb_ItemList.SelectedIndex = Array.IndexOf(Items(Main.cmb_ItemList), item)
        Main.num_ItemNum.Value = quantity
        Main.btn_Submit.PerformClick()
    End Sub
End Class

''' <summary>
''' Answers the modal dialogs that open while it lives, as a user would: a timer finds each one and
''' clicks the button named by the next answer (OK when none is left), after typing the answer into
''' the dialog's text box when no button has that name. An Action(Of Form) answer acts on the
''' dialog itself. Captions lists the dialogs answered, in order.
''' </summary>
Public NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly answers As Queue(Of Object)
    Private WithEvents ticker As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray answers() As Object)
        Me.answers = New Queue(Of Object)(answers)
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles ticker.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
        If dialog Is Nothing Then Exit Sub
        Dim reply As Object = If(answers.Count > 0, answers.Dequeue(), "OK")
        Captions.Add(dialog.Text)
        If TypeOf reply Is Action(Of Form) Then
            CType(reply, Action(Of Form))(dialog)
            Exit Sub
        End If
        Dim buttons = dialog.Controls.OfType(Of Button)()
        Dim button As Button = buttons.FirstOrDefault(Function(b) b.Text = CStr(reply))
        If button Is Nothing Then
            dialog.Controls.OfType(Of TextBox)().Single().Text = CStr(reply)
            button = buttons.First(Function(b) b.Text = "OK")
        End If
        button.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
