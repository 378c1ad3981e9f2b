Imports LanveTec.ENStandard.Chemistry
Imports LanveTec.ENStandard.Text

''' <summary>The notebook's window on one section: its values, the tool's menu, the section questions and the log.</summary>
Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Set once here; the menus, the grid and the status text all reach the section through it.
    ''' </summary>
    Private ReadOnly mNotebook As Notebook
    Private ReadOnly mGrid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                     .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    Private ReadOnly mLog As New TextBox With {.Dock = DockStyle.Bottom, .Height = 140, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}
    Private ReadOnly mStatus As New ToolStripStatusLabel("Ready")
    Private ReadOnly mToolMenu As New ToolStripMenuItem("&Inventory")

    Public Sub New(ByVal notebook As Notebook)
        mNotebook = notebook
        Text = "Notebook - " & notebook.Configuration.Name & " (" & notebook.Collection.Name & ")"
        Size = New Drawing.Size(820, 600)

        Dim menu As New MenuStrip
        Dim file As New ToolStripMenuItem("&File")
        file.DropDownItems.Add("&Save", Nothing, Sub() Save())
        file.DropDownItems.Add("E&xit", Nothing, Sub() Close())
        Dim sectionMenu As New ToolStripMenuItem("&Section")
        For Each question As String In {"Add", "Rename", "Move", "Delete", "Duplicate"}
            ' A copy made inside the loop, so each item's lambda holds its own question, not
            ' whichever one the loop reached last.
            Dim q As String = question
            ' The question's name goes to Ask, and its Boolean answer only picks which status text
            ' is shown.
            sectionMenu.DropDownItems.Add(q, Nothing, Sub() mStatus.Text = q & ": " & If(mNotebook.Configuration.Ask(q), "the notebook may go on.", "refused by a listener."))
        Next
        ' Handled on every opening, so the items follow the tool's current visibility and enabled
        ' state instead of a list built once.
        AddHandler mToolMenu.DropDownOpening, AddressOf LoadToolMenu
        ' The placeholder gives the menu a drop-down to open, so DropDownOpening can fire;
        ' LoadToolMenu clears it away.
        mToolMenu.DropDownItems.Add("(loading)")
        Dim configure As New ToolStripMenuItem("&Configure…", Nothing, Sub() ConfigureTool())
        menu.Items.AddRange({file, sectionMenu, mToolMenu, configure})

        mGrid.Columns.Add("Field", "Field")
        mGrid.Columns.Add("Property", "Property")
        mGrid.Columns.Add("Value", "Value")
        mGrid.Columns.Add("Units", "Units")
        For Each column As DataGridViewColumn In mGrid.Columns
            ' Only Value stays editable; ValueEdited reads it back by index 2, so it must remain
            ' the third column added.
            column.ReadOnly = column.Name <> "Value"
        Next
        AddHandler mGrid.CellEndEdit, AddressOf ValueEdited

        Dim status As New StatusStrip
        status.Items.Add(mStatus)
        ' The Fill grid goes in first: docking lays out later-added controls first, so the menu,
        ' status strip and log take their edges and the grid fills what is left.
        Controls.Add(mGrid)
        Controls.Add(mLog)
        Controls.Add(menu)
        Controls.Add(status)
        MainMenuStrip = menu
        ' Lines logged before this window existed are replayed here; the handler below then
        ' appends each new one.
        For Each line As String In notebook.Connection.Log
            mLog.AppendText(line & Environment.NewLine)
        Next
        AddHandler notebook.Connection.LogWritten, Sub(sender, line) mLog.AppendText(line & Environment.NewLine)
        ShowValues()
    End Sub

    ''' <summary>Fills the grid with the section's values; each row's Tag is what an edit goes into.</summary>
    Private Sub ShowValues()
        mGrid.Rows.Clear()
        For Each field As IField In mNotebook.Configuration.Fields
            ' The cell's Tag holds the value object; its type decides how many rows it gets, and
            ' any type not tested here adds none.
            Dim value As Object = mNotebook.Section.SectionCells(field).Tag
            If TypeOf value Is PropertyListCell Then
                For Each p As PropertyInstance In CType(value, PropertyListCell).PropertyInstances
                    Dim row As DataGridViewRow = mGrid.Rows(mGrid.Rows.Add(field.Name, p.Name, p.Value, p.PropertyUnits))
                    row.Tag = p
                    row.Cells(2).Style.ForeColor = Drawing.ColorTranslator.FromOle(p.ForeColor)
                Next
            ElseIf TypeOf value Is TableSectionCell Then
                Dim cell As TableSectionCell = CType(value, TableSectionCell)
                For Each p As TableProperty In cell.TableProperties
                    ' Only the first table row is shown and edited; a table with no rows throws
                    ' here.
                    Dim tableCell As TableCell = cell.TableRows(0).TableCells(p)
                    mGrid.Rows(mGrid.Rows.Add(field.Name, p.Name, tableCell.Value, tableCell.PropertyUnits)).Tag = tableCell
                Next
            ElseIf TypeOf value Is StyledText Then
                mGrid.Rows(mGrid.Rows.Add(field.Name, "", CType(value, StyledText).Text, "")).Tag = value
            ElseIf TypeOf value Is ChemicalStructure Then
                ' A structure gets a read-only row with no Tag, so ValueEdited never writes to it.
                Dim row As DataGridViewRow = mGrid.Rows(mGrid.Rows.Add(field.Name, "", "(structure drawing)", ""))
                row.ReadOnly = True
            End If
        Next
    End Sub

    Private Sub ValueEdited(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Dim row As DataGridViewRow = mGrid.Rows(e.RowIndex)
        ' CStr of an emptied cell gives Nothing, which becomes an empty string before it is
        ' written.
        Dim text As String = If(CStr(row.Cells(2).Value), "")
        ' The Tag set in ShowValues decides the target; a Tag of any other type, or none, leaves
        ' the edit unsaved.
        If TypeOf row.Tag Is GridValue Then CType(row.Tag, GridValue).SetCellValue(text)
        If TypeOf row.Tag Is StyledText Then CType(row.Tag, StyledText).Text = text
    End Sub

    Private Sub LoadToolMenu(ByVal sender As Object, ByVal e As EventArgs)
        ' Removes the placeholder or the previous opening's items before the tool's current list
        ' is added.
        mToolMenu.DropDownItems.Clear()
        For Each item As MenuItemInfo In mNotebook.ToolMenu()
            Dim tag As String = item.Tag
            ' Enabled already includes the tool-wide answer, folded in by Notebook.ToolMenu.
            Dim menuItem As New ToolStripMenuItem(item.Caption, Nothing, Sub() ClickTool(tag)) With {.Enabled = item.Enabled, .Checked = item.Checked}
            mToolMenu.DropDownItems.Add(menuItem)
        Next
    End Sub

    Private Sub ClickTool(ByVal tag As String)
        mNotebook.ClickTool(tag)
        ' The grid is rebuilt because the tool's action may have changed the section's values.
        ShowValues()
    End Sub

    Private Sub ConfigureTool()
        mStatus.Text = If(mNotebook.Configure(), "The new configuration is saved in the notebook file.", "Configuration unchanged.")
        ' The dialog ends by hiding itself; under Mono that leaves this window disabled.
        Enabled = False
        Enabled = True
    End Sub

    Private Sub Save()
        ' Commits a cell still being edited, so CellEndEdit writes it into the section before
        ' Notebook.Save reads the values.
        mGrid.EndEdit()
        mNotebook.Save()
        mStatus.Text = "Saved " & mNotebook.Path
    End Sub
End Class
