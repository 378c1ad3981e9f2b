''' <summary>The tool's jobs on the example section, against the inventory server stand-in.</summary>
Public Class ContainerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own server and data through this field, so counts such as the single
    ''' container below start from the example data alone.
    ''' </summary>
    Private ReadOnly mInventory As New Inventory

    Public Sub Dispose() Implements IDisposable.Dispose
        mInventory.Dispose()
    End Sub

    ''' <summary>
    ''' Create returns every message box shown during register_structure as "title: text". An empty
    ''' list means the job ended without any message.
    ''' </summary>
    Private Function Create(ByVal notebook As NotebookHost.Notebook) As List(Of String)
        ' Each test calls ToolMenu once on a notebook before its first ClickTool.
        notebook.ToolMenu()
        Return Messages(Sub() notebook.ClickTool("register_structure"))
    End Function

    <Theory>
    <InlineData("SetInConfig")>
    <InlineData("ELNCredentials")>
    Public Sub CreateContainerWritesBarcodeAndCompoundBack(ByVal credentials As String)
        ' Both credentials_opt values must lead to the same created container and written-back
        ' properties.
        Dim notebook = mInventory.Notebook(Sub(d) SetConfig(d, "credentials_opt", credentials))
        Assert.Empty(Create(notebook))

        ' Assert.Single both checks that exactly one container was created and returns it.
        Dim container = Assert.Single(mInventory.Data.Containers)
        ' Last() is used because the server's compound list already holds entries before the test;
        ' a newly created compound is expected at the end.
        Dim compound = mInventory.Data.Compounds.Last()
        Assert.Equal("Benzaldehyde", compound.SubstanceName)
        Assert.Equal(container.Barcode, Prop(notebook, "Barcode").Value)
        Assert.Equal(CStr(compound.Id), Prop(notebook, "Compound ID").Value)
        ' ForeColor holds an OLE colour number, so Color.Blue is converted with
        ' ColorTranslator.ToOle before comparing.
        Assert.Equal(Drawing.ColorTranslator.ToOle(Drawing.Color.Blue), Prop(notebook, "Barcode").ForeColor)
        Assert.Equal(compound.Id, container.CompoundId)
        Assert.Equal("25 mL", container.Fields("inv_containers.Qty_Initial"))
        Assert.Equal("100 mL", container.Fields("inv_containers.Qty_Max"))
        Assert.Equal("Cabinet 3, Shelf 2", container.Fields("inv_containers.Location_ID_FK"))
        Assert.Equal("2027-06-30 09:00:00Z", container.Fields("inv_containers.Date_Expires"))
        Assert.Equal("Keep away from light & air.", container.Fields("inv_containers.Container_Comments"))
    End Sub

    <Fact>
    Public Sub UpdateContainerSendsTheChangedAmount()
        Dim notebook = mInventory.Notebook()
        Create(notebook)
        ' The amount is changed in the section after Create, so update_batch has a new value to
        ' send.
        Prop(notebook, "Amount").SetCellValue("40")
        ' Create has filled the Barcode property by now, and update_batch is expected to name that
        ' barcode in its message.
        Dim barcode As String = Prop(notebook, "Barcode").Value
        Dim shown = Messages(Sub() notebook.ClickTool("update_batch"))

        Assert.Equal("Update Container: Container with barcode (" & barcode & ") successfully updated.", Assert.Single(shown))
        Assert.Equal("40 mL", mInventory.Data.FindContainer(barcode).Fields("inv_containers.Qty_Initial"))
    End Sub

    <Fact>
    Public Sub UpdateOfAnUnknownBarcodeShowsTheServersError()
        ' The section already carries a barcode the server does not know, so no Create runs first
        ' and ToolMenu is called directly.
        Dim notebook = mInventory.Notebook(Sub(d) SetProperty(d, "Barcode", "C9999"))
        notebook.ToolMenu()
        Dim shown = Messages(Sub() notebook.ClickTool("update_batch"))
        Assert.Equal("Update Container: Unknown container barcode: C9999", Assert.Single(shown))
    End Sub

    <Fact>
    Public Sub PrintBarcodeOpensTheLabelOfTheSectionsContainer()
        Dim notebook = mInventory.Notebook()
        Create(notebook)
        Dim opened As New List(Of Form)
        ' The label page is expected to open as a form. The callback closes it so ClickTool can
        ' return.
        WithDialogs(Sub() notebook.ClickTool("print_barcode"), Sub(f)
                                                                 opened.Add(f)
                                                                 f.Close()
                                                             End Sub)
        Dim label = Assert.Single(opened)
        Assert.Equal("frmBrowserContainer", label.Name)
        Assert.EndsWith("/ChemInv/GUI/printlabel.asp?Source=eln", Hidden(label, "mPageUrl"))
        ' The expected query carries the container's ID, 1, which comes from the lookup by barcode
        ' that the log line below records.
        Assert.Equal("csusername=chemist&csuserid=secret&ShowInList=containers&ContainerID=1", Hidden(label, "mSessionId"))
        Assert.Contains(notebook.Connection.Log, Function(l) l.StartsWith("Calling SoapClient.FetchContainerIDViaBarcode; Barcode: " & Prop(notebook, "Barcode").Value))
    End Sub

    ''' <summary>
    ''' In the first case "a lot" fails the pattern ^[0-9]+$. In the second, Nothing removes the
    ''' Location pattern, so the empty value alone must bring the message.
    ''' </summary>
    <Theory>
    <InlineData("regexpr_Container__Period__Amount", "^[0-9]+$", "Amount", "a lot")>
    <InlineData("regexpr_Container__Period__Location", Nothing, "Location", "")>
    Public Sub AFailedValidationShowsItsMessageAndSendsNothing(ByVal expression As String, ByVal pattern As String, ByVal propertyName As String, ByVal value As String)
        Dim notebook = mInventory.Notebook(Sub(d)
                                               SetConfig(d, expression, pattern)
                                               ' Message keys follow the same form as pattern keys:
                                               ' "message_Container__Period__" plus the property
                                               ' name.
                                               SetConfig(d, "message_Container__Period__" & propertyName, propertyName & " is not right.")
                                               SetProperty(d, propertyName, value)
                                           End Sub)
        ' The message box title is "Validation" and the text ends with vbCr. No container may be
        ' sent.
        Assert.Equal("Validation: " & propertyName & " is not right." & vbCr, Assert.Single(Create(notebook)))
        Assert.Empty(mInventory.Data.Containers)
    End Sub

    <Fact>
    Public Sub AValidatedPropertyNameMayHoldABackslash()
        Dim notebook = mInventory.Notebook(Sub(d)
                                               Dim lot As XmlElement = d.CreateElement("property")
                                               lot.SetAttribute("name", "Lot\No")
                                               d.SelectSingleNode("/notebook/section/propertylist").AppendChild(lot)
                                               ' The key writes the backslash of "Lot\No" as
                                               ' "__BarchSlash__". The new property has no text and
                                               ' no pattern, yet its message is expected.
                                               SetConfig(d, "message_Container__Period__Lot__BarchSlash__No", "A lot number is needed.")
                                           End Sub)
        Assert.Equal("Validation: A lot number is needed." & vbCr, Assert.Single(Create(notebook)))
    End Sub

    <Fact>
    Public Sub AnAmountOverTheContainerSizeIsRefused()
        Dim notebook = mInventory.Notebook(Sub(d)
                                               ' The pattern is removed because the example's
                                               ' ^[0-9]+(\.[0-9]+)?$ would already refuse "250 mL",
                                               ' and the size check would never be reached.
                                               SetConfig(d, "regexpr_Container__Period__Amount", Nothing)
                                               SetProperty(d, "Amount", "250 mL")
                                               SetProperty(d, "Container Size", "100 mL")
                                           End Sub)
        Assert.Equal("Inventory integration: Sorry, can not proceed - Amount cannot exceed container size.", Assert.Single(Create(notebook)))
        Assert.Empty(mInventory.Data.Containers)
    End Sub

    <Fact>
    Public Sub AnEmptyWsdlPathIsAnError()
        Dim notebook = mInventory.Notebook(Sub(d) SetConfig(d, "wsdl_path", ""))
        ' Only the prefix is fixed, because the rest of the text comes from the error that the
        ' empty path raises.
        Assert.StartsWith("Inventory integration: Sorry, can not proceed - ", Assert.Single(Create(notebook)))
        Assert.Empty(mInventory.Data.Containers)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsAnUnrecognizedResponse()
        ' With a wrong password the server's reply is not one the add-in recognises, and it must
        ' stop before creating a container.
        Dim notebook = mInventory.Notebook(Sub(d) SetConfig(d, "password", "guess"))
        Assert.Equal("INV Registration: Unrecognized response from server. Please contact system administrator ", Assert.Single(Create(notebook)))
        Assert.Empty(mInventory.Data.Containers)
    End Sub

    <Fact>
    Public Sub ACompoundTheServerHoldsIsUsedAgain()
        ' A CAS that matches a compound the server already holds (ID 1) must reuse it. The
        ' compound count stays the same and "1" is written back.
        Dim notebook = mInventory.Notebook(Sub(d) SetProperty(d, "CAS", "67-64-1"))
        Dim compounds As Integer = mInventory.Data.Compounds.Count
        Assert.Empty(Create(notebook))
        Assert.Equal(compounds, mInventory.Data.Compounds.Count)
        Assert.Equal("1", Prop(notebook, "Compound ID").Value)
        Assert.Equal(1, Assert.Single(mInventory.Data.Containers).CompoundId)
    End Sub

    <Fact>
    Public Sub SeveralDuplicatesOpenTheBrowserAndCancelWritesNothing()
        Dim notebook = mInventory.Notebook(Sub(d)
                                               ' Ethanol with an empty CAS is expected to match
                                               ' several compounds, which opens the
                                               ' CreateSubstance3.asp browser form instead of
                                               ' creating one.
                                               SetProperty(d, "Substance Name", "Ethanol")
                                               SetProperty(d, "CAS", "")
                                           End Sub)
        Dim opened As New List(Of Form)
        notebook.ToolMenu()
        WithDialogs(Sub() notebook.ClickTool("register_structure"), Sub(f)
                                                                       opened.Add(f)
                                                                       Find(Of Button)(f, "cmdCancel").PerformClick()
                                                                   End Sub)
        Dim browser = Assert.Single(opened)
        Assert.EndsWith("/ChemInv/GUI/CreateSubstance3.asp", Hidden(browser, "mPageUrl"))
        Assert.StartsWith("CSUserName=chemist&CSUserID=secret&", Hidden(browser, "mSessionId"))
        Assert.Empty(mInventory.Data.Containers)
        ' After Cancel the Barcode property stays empty, because nothing was created.
        Assert.Equal("", Prop(notebook, "Barcode").Value)
    End Sub

    <Fact>
    Public Sub MappedRegAndBatchNumbersSkipTheCompoundSearch()
        Dim notebook = mInventory.Notebook(Sub(d)
                                               Dim regId As XmlElement = d.CreateElement("property")
                                               regId.SetAttribute("name", "Reg ID")
                                               regId.InnerText = "1"
                                               d.SelectSingleNode("/notebook/section/propertylist").AppendChild(regId)
                                               ' Reg ID becomes the eighth form property mapped to
                                               ' Reg_ID_FK, and Max_Form_Properties is raised to 8
                                               ' so the count covers this new pair.
                                               SetConfig(d, "Form_Property8", "Container.Reg ID")
                                               SetConfig(d, "Temp_Strucs_Field8", "inv_containers.Reg_ID_FK")
                                               SetConfig(d, "Temp_Strucs_Field5", "inv_containers.Batch_Number_FK")
                                               SetConfig(d, "Max_Form_Properties", "8")
                                               SetProperty(d, "Compound ID", "1")
                                           End Sub)
        Dim compounds As Integer = mInventory.Data.Compounds.Count
        Assert.Empty(Create(notebook))
        Assert.Equal(compounds, mInventory.Data.Compounds.Count)
        Dim container = Assert.Single(mInventory.Data.Containers)
        Assert.Equal("1", container.Fields("inv_containers.Reg_ID_FK"))
        Assert.Equal(container.Barcode, Prop(notebook, "Barcode").Value)
        Assert.Equal("1", Prop(notebook, "Compound ID").Value)
        ' With reg and batch numbers mapped, the compound search must not run, so no
        ' CreateSubstance3 request may appear in the log.
        Assert.DoesNotContain(notebook.Connection.Log, Function(l) l.Contains("CreateSubstance3"))
    End Sub

    <Fact>
    Public Sub FieldValuesAreFormattedForTheServer()
        Dim notebook = mInventory.Notebook(Sub(d)
                                               ' The "&" in the substance name is sent as it is.
                                               ' The "&" in Location goes out as "\&", because
                                               ' fields are joined with "&&".
                                               SetProperty(d, "Substance Name", "Salt & pepper")
                                               SetProperty(d, "Location", "Cabinet 3 & 4")
                                               SetProperty(d, "Amount", "12500")
                                               SetProperty(d, "Container Size", "20000.5 mL")
                                               ' With bias -90, the expiry sent is 07:30 instead of
                                               ' the 09:00 that the unchanged example sends. The
                                               ' unitless 12500 goes out as "12500 mL", and 20000.5
                                               ' as "20000.50 mL".
                                               d.SelectSingleNode("//property[@name='Expires']/@bias").Value = "-90"
                                           End Sub)
        Assert.Empty(Create(notebook))
        Dim sent As String = notebook.Connection.Log.First(Function(l) l.StartsWith("Calling SoapClient.CreateContainer;"))
        Assert.Contains("inv_containers.substance_name=Salt & pepper&&", sent)
        Assert.Contains("inv_containers.Qty_Initial=12500 mL&&inv_containers.Qty_Max=20000.50 mL&&", sent)
        Assert.Contains("inv_containers.Location_ID_FK=Cabinet 3 \& 4&&", sent)
        Assert.Contains("inv_containers.Date_Expires=2027-06-30 07:30:00Z&&", sent)
    End Sub

    <Theory>
    <InlineData("Vendor.Catalog No")>
    <InlineData("Missing.Name")>
    Public Sub AMappingToATableColumnOrAMissingFieldIsNoError(ByVal mapping As String)
        Dim notebook = mInventory.Notebook(Sub(d)
                                               ' A Vendor table is added, so "Vendor.Catalog No"
                                               ' names a table column. "Missing.Name" names no
                                               ' field at all, and Create must still succeed with
                                               ' one container.
                                               d.SelectSingleNode("/notebook/section").InnerXml &= "<table name=""Vendor""><property name=""Catalog No"">V-17</property></table>"
                                               SetConfig(d, "Form_Property8", mapping)
                                               SetConfig(d, "Temp_Strucs_Field8", "inv_containers.Supplier_CatNum")
                                               SetConfig(d, "Max_Form_Properties", "8")
                                           End Sub)
        Assert.Empty(Create(notebook))
        Assert.Single(mInventory.Data.Containers)
    End Sub

    <Theory>
    <InlineData("Salt & pepper")>
    <InlineData("Buffer pH=7")>
    Public Sub TheSubstanceNameReachesTheCompoundSearchWhole(ByVal name As String)
        ' The names hold "&" and "=", and the server must store each one whole, not cut at those
        ' characters.
        Dim notebook = mInventory.Notebook(Sub(d) SetProperty(d, "Substance Name", name))
        Assert.Empty(Create(notebook))
        Assert.Equal(name, mInventory.Data.Compounds.Last().SubstanceName)
    End Sub

    <Fact>
    Public Sub TheDuplicateListIsReadAsUtf8()
        Dim name As String = ChrW(&H3B1) & "-Pinene"
        ' Two compounds with the same name, which starts with a Greek alpha, give the search
        ' several matches, so the duplicate list is fetched. The logged reply must hold the name
        ' intact.
        mInventory.Data.Compounds.Add(New InventoryServer.Compound With {.Id = 4, .SubstanceName = name, .Cas = "80-56-8"})
        mInventory.Data.Compounds.Add(New InventoryServer.Compound With {.Id = 5, .SubstanceName = name, .Cas = "7785-70-8"})
        Dim notebook = mInventory.Notebook(Sub(d)
                                               SetProperty(d, "Substance Name", name)
                                               SetProperty(d, "CAS", "")
                                           End Sub)
        notebook.ToolMenu()
        WithDialogs(Sub() notebook.ClickTool("register_structure"), Sub(f) Find(Of Button)(f, "cmdCancel").PerformClick())
        Dim answer As String = notebook.Connection.Log.Single(Function(l) l.StartsWith("Return from POST CreateSubstance3.asp; "))
        Assert.Contains(name & " (CAS 80-56-8)", answer)
    End Sub

    Private Shared Function Hidden(ByVal form As Form, ByVal field As String) As String
        ' GetField gives Nothing if the field is renamed, and GetValue then throws, which fails
        ' the test.
        Return CStr(form.GetType().GetField(field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form))
    End Function

End Class
