''' <summary>The tool's jobs on the example section, against the inventory server stand-in.</summary>
Public Class ContainerTests
    Implements IDisposable

    Private ReadOnly mInventory As New Inventory

    Public Sub Dispose() Implements IDisposable.Dispose
        mInventory.Dispose()
    End Sub

    Private Function Create(ByVal notebook As NotebookHost.Notebook) As List(Of String)
        notebook.ToolMenu()
        Return Messages(Sub() notebook.ClickTool("register_structure"))
    End Function

    <Theory>
    <InlineData("SetInConfig")>
    <InlineData("ELNCredentials")>
    Public Sub CreateContainerWritesBarcodeAndCompoundBack(ByVal credentials As String)
        Dim notebook = mInventory.Notebook(Sub(d) SetConfig(d, "credentials_opt", credentials))
        Assert.Empty(Create(notebook))

        Dim container = Assert.Single(mInventory.Data.Containers)
        Dim compound = mInventory.Data.Compounds.Last()
        Assert.Equal("Benzaldehyde", compound.SubstanceName)
        Assert.Equal(container.Barcode, Prop(notebook, "Barcode").Value)
        Assert.Equal(CStr(compound.Id), Prop(notebook, "Compound ID").Value)
        Assert.Equal(Drawing.ColorTranslator.ToOle(Drawing.Color.Blue), Prop(notebook, "Barcode").ForeColor)
        Assert.Equal(compound.Id, container.CompoundId)
        Assert.Equal("25 mL", container.Fields("inv_containers.Qty_Initial"))
        Assert.Equal("100 mL", container.Fields("inv_containers.Qty_Max"))
        Assert.Equal("Cabinet 3, Shelf 2", container.Fields("inv_containers.Location_ID_FK"))
        Assert.Equal("2027-06-30 09:00:00Z", container.Fields("inv_containers.Date_Expires"))
        Assert.Equal("Keep away from light & air.", container.Fields("inv_containers.Container_Comments"))
    End Sub

End Class
