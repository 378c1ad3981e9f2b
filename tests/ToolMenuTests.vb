Imports LanveTec.ENFramework.Client

''' <summary>The tool's menu and when the notebook enables it.</summary>
Public Class ToolMenuTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets its own inventory, released
    ''' in Dispose.
    ''' </summary>
    Private ReadOnly mInventory As New Inventory

    Public Sub Dispose() Implements IDisposable.Dispose
        mInventory.Dispose()
    End Sub

    <Fact>
    Public Sub TheMenuListsTheThreeJobs()
        Dim notebook = mInventory.Notebook()
        Dim style As New ToolGetTypeEventArgs
        ' GetStyle reports through the event args, so the tool type is read back from style after
        ' the call.
        notebook.Tool.GetStyle(notebook.View, style)
        Assert.Equal(ToolType.Menu, style.ToolType)

        Dim items = notebook.ToolMenu()
        ' Each item is flattened to Caption:Tag:Enabled; only Print Barcode starts disabled.
        Assert.Equal({"Create Container:register_structure:True", "Update Container:update_batch:True", "Print Barcode:print_barcode:False"},
                     items.Select(Function(i) i.Caption & ":" & i.Tag & ":" & i.Enabled))
        ' Giving the notebook a barcode is what enables the last item, Print Barcode.
        Prop(notebook, "Barcode").SetCellValue("C1001")
        Assert.True(notebook.ToolMenu().Last().Enabled)
    End Sub

    Private Shared Function IsEnabled(ByVal notebook As NotebookHost.Notebook) As Boolean
        Dim e As New QuestionEventArgs(True)
        ' The answer comes back through e.Response after the call.
        notebook.Tool.GetIsEnabled(notebook.View, e)
        Return e.Response
    End Function

    <Fact>
    Public Sub TheToolIsEnabledForTheUserGroupUntilTheChangeState()
        Assert.True(IsEnabled(mInventory.Notebook()))
        ' Each callback edits the notebook document before it is built: a Closed state or another
        ' user group disables the tool, while clearing ChangeStateName leaves it enabled.
        Assert.False(IsEnabled(mInventory.Notebook(Sub(d) d.SelectSingleNode("/notebook/collection/@state").Value = "Closed")))
        Assert.False(IsEnabled(mInventory.Notebook(Sub(d) SetConfig(d, "UserGroup", "Buyers"))))
        Assert.True(IsEnabled(mInventory.Notebook(Sub(d) SetConfig(d, "ChangeStateName", Nothing))))

        Dim template = mInventory.Notebook()
        ' An "Experiment template" collection disables the tool even with an otherwise default
        ' notebook.
        template.View.SectionSet.Collection = New LanveTec.ENFramework.CollectionType("Experiment template")
        Assert.False(IsEnabled(template))
    End Sub

End Class
