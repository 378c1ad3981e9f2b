''' <summary>The configuration dialog that Properties opens, as the host's Configure… runs it.</summary>
Public Class ConfigurationTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so each test gets its own
    ''' Inventory: a server on a fresh loopback port with its own data, started here and stopped in
    ''' Dispose.
    ''' </summary>
    Private ReadOnly mInventory As New Inventory

    Public Sub Dispose() Implements IDisposable.Dispose
        mInventory.Dispose()
    End Sub

    ''' <summary>Runs the host's Configure… with answer handed the dialog, then presses button.</summary>
    Private Shared Function Configure(ByVal notebook As NotebookHost.Notebook, ByVal answer As Action(Of Form), ByVal button As String) As Boolean
        Dim result As Boolean
        ' WithDialogs runs notebook.Configure() on this thread. While the modal dialog's message
        ' loop runs, the timer hands the dialog to the callback. Pressing the button closes the
        ' dialog, which lets Configure return and set result before Configure here returns it.
        WithDialogs(Sub() result = notebook.Configure(), Sub(f)
                                                             answer(f)
                                                             Find(Of Button)(f, button).PerformClick()
                                                         End Sub)
        Return result
    End Function

    Private Shared Function Row(ByVal form As Form, ByVal grid As String, ByVal name As String) As DataGridViewRow
        ' Cell 1 holds the property name, such as "Container.Amount". Single throws when no row or
        ' more than one row has that name, so a missing or doubled mapping fails the test here.
        Return Find(Of DataGridView)(form, grid).Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(1).Value) = name)
    End Function

    <Fact>
    Public Sub TheDialogShowsTheSavedConfigurationAndOkKeepsAChange()
        Dim notebook = mInventory.Notebook()
        Dim shown As New List(Of String)
        Dim changed = Configure(notebook, Sub(f)
                                              ' Casting to Object makes .Checked a late-bound
                                              ' call, so the check boxes and the _OptCredentials_0
                                              ' radio button are read through the same loop.
                                              For Each name As String In {"ChkUpdateBatch", "ChkRegisterStructure", "ChkCreateCompound", "_OptCredentials_0", "ChkPromptForMessage"}
                                                  shown.Add(name & "=" & CType(f.Controls.Find(name, True)(0), Object).Checked)
                                              Next
                                              For Each name As String In {"cbRegFormPropList", "cbRegFormPropListRegNumberProperty", "cbRegFormPropListBatchNumberProperty",
                                                                          "TxtUsername", "txtPassword", "txtWSDL", "txtCOWSAppServerName", "txtMessage", "txtStateName", "txtGroupName"}
                                                  shown.Add(name & "=" & f.Controls.Find(name, True)(0).Text)
                                              Next
                                              ' The expected row is "True|Container.Amount|Amount
                                              ' must be a
                                              ' number.|^[0-9]+(\.[0-9]+)?$|Container__Period__Amount".
                                              ' It holds the enabled flag, the property, the
                                              ' message, the pattern and the key that the config
                                              ' attributes use.
                                              Dim validation = Row(f, "DataGridView1", "Container.Amount")
                                              shown.Add(String.Join("|", validation.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))
                                              For Each grid As String In {"DataGridView2", "DataGridView3"}
                                                  Dim mapped = Row(f, grid, "Container.Amount")
                                                  shown.Add(grid & "=" & String.Join("|", mapped.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))
                                              Next
                                              ' The edit is made before the callback returns, so
                                              ' it is in place when cmdOK is pressed.
                                              Find(Of TextBox)(f, "txtStateName").Text = "Archived"
                                          End Sub, "cmdOK")

        ' Inventory.Notebook replaced the example's address with this server's port, so the WSDL
        ' and server-name fields expect that port.
        Dim port As String = "127.0.0.1:" & mInventory.Port
        Assert.Equal({"ChkUpdateBatch=True", "ChkRegisterStructure=True", "ChkCreateCompound=True", "_OptCredentials_0=True", "ChkPromptForMessage=True",
                      "cbRegFormPropList=Container", "cbRegFormPropListRegNumberProperty=Compound ID", "cbRegFormPropListBatchNumberProperty=Barcode",
                      "TxtUsername=chemist", "txtPassword=secret", "txtWSDL=http://" & port & "/cowswebservicenet2/cowswebservice.asmx",
                      "txtCOWSAppServerName=" & port, "txtMessage=Update the container in the inventory?", "txtStateName=Closed", "txtGroupName=Chemists",
                      "True|Container.Amount|Amount must be a number.|^[0-9]+(\.[0-9]+)?$|Container__Period__Amount",
                      "DataGridView2=True|Container.Amount|inv_containers.Qty_Initial", "DataGridView3=True|Container.Amount|inv_containers.Qty_Initial"}, shown)
        Assert.True(changed)
        ' Loading the file again shows the change was written to disk, not only kept in the live
        ' Tool object.
        Dim saved = NotebookHost.Notebook.Load(notebook.Path).Tool.ConfigXmlElement
        For Each config As XmlElement In {notebook.Tool.ConfigXmlElement, saved}
            Assert.Equal("Archived", config.GetAttribute("ChangeStateName"))
            ' Temp_Strucs_Field4 is not part of what the dialog shows here, yet OK must keep its
            ' value in both copies.
            Assert.Equal("inv_containers.Qty_Max", config.GetAttribute("Temp_Strucs_Field4"))
            ' The validation pattern is stored as "regexpr_" plus the row's key, here
            ' "regexpr_Container__Period__Amount".
            Assert.Equal("^[0-9]+(\.[0-9]+)?$", config.GetAttribute("regexpr_Container__Period__Amount"))
        Next
    End Sub

    <Fact>
    Public Sub CancelKeepsTheConfiguration()
        Dim notebook = mInventory.Notebook()
        ' OuterXml captures every attribute, so the comparison below catches any change that
        ' Cancel leaves behind, not just the edited text.
        Dim before As String = notebook.Tool.ConfigXmlElement.OuterXml
        ' Cancel must return False and discard the txtStateName edit made in the dialog.
        Assert.False(Configure(notebook, Sub(f) Find(Of TextBox)(f, "txtStateName").Text = "Archived", "cmdCancel"))
        Assert.Equal(before, notebook.Tool.ConfigXmlElement.OuterXml)
    End Sub

    <Fact>
    Public Sub ClickingTheCheckboxColumnsHeaderIsNoError()
        Dim clicked As Exception = Nothing
        Configure(mInventory.Notebook(), Sub(f)
                                             ' .NET raises CellContentClick with row -1 for a header click; Mono raises none, so the handler is called as .NET calls it.
                                             Dim handler = f.GetType().GetMethod("DataGridView1_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                             ' An exception thrown inside the timer's Tick would
                                             ' not reach this test. Record.Exception keeps it and
                                             ' asserts after the dialog closes. If the handler is
                                             ' renamed, GetMethod gives Nothing and the recorded
                                             ' NullReferenceException fails the test too.
                                             clicked = Record.Exception(Sub() handler.Invoke(f, {Find(Of DataGridView)(f, "DataGridView1"), New DataGridViewCellEventArgs(0, -1)}))
                                         End Sub, "cmdCancel")
        Assert.Null(clicked)
    End Sub

    <Fact>
    Public Sub GroupAndUpdateConfirmationSurviveReopening()
        Dim notebook = mInventory.Notebook(Sub(d)
                                               ' Both attributes are emptied first, so the values
                                               ' read on reopening can only come from the first
                                               ' dialog's OK.
                                               SetConfig(d, "UserGroup", "")
                                               SetConfig(d, "UpdateBatchPrompt", "")
                                           End Sub)
        Configure(notebook, Sub(f)
                                Find(Of TextBox)(f, "txtGroupName").Text = "Chemists"
                                Find(Of CheckBox)(f, "ChkPromptForMessage").Checked = True
                            End Sub, "cmdOK")
        Dim group As String = Nothing, confirm As Boolean
        ' The second round only reads the reopened dialog and then cancels, so nothing it does can
        ' save the values it checks.
        Configure(notebook, Sub(f)
                                group = Find(Of TextBox)(f, "txtGroupName").Text
                                confirm = Find(Of CheckBox)(f, "ChkPromptForMessage").Checked
                            End Sub, "cmdCancel")
        Assert.Equal("Chemists", group)
        Assert.True(confirm)
    End Sub

End Class
