Imports LanveTec.ENMarket.InventoryIntegration
Imports LanveTec.ENStandard.Chemistry
Imports LanveTec.ENStandard.DataTypes
Imports LanveTec.ENStandard.Text

''' <summary>
''' The notebook's part: a section, its collection and the signed-in connection built from a
''' notebook file, with the two add-ins created on it as the notebook creates them.
''' </summary>
Public Class Notebook
    ''' <summary>
    ''' Kept so Save writes into the same tree, leaving elements and attributes it does not manage
    ''' as they were loaded.
    ''' </summary>
    Public ReadOnly Property Document As XmlDocument
    Public ReadOnly Property Path As String
    Public ReadOnly Property Connection As ENCConnection
    Public ReadOnly Property Collection As LanveTec.ENFramework.Collection
    Public ReadOnly Property Configuration As SectionConfiguration
    Public ReadOnly Property Section As Section
    Public ReadOnly Property View As SectionSetView
    Public ReadOnly Property Tool As ENSubmitFT
    Public ReadOnly Property Listener As SupressEditSListener

    ''' <summary>
    ''' Stores the full path, which Save writes to and structure files are resolved against.
    ''' </summary>
    Public Shared Function Load(ByVal path As String) As Notebook
        Dim document As New XmlDocument
        document.Load(path)
        Return New Notebook(document, IO.Path.GetFullPath(path))
    End Function

    Public Sub New(ByVal document As XmlDocument, ByVal path As String)
        Me.Document = document
        Me.Path = path
        ' The root needs user, collection and section children; a missing one gives Nothing and
        ' the next GetAttribute throws.
        Dim root As XmlElement = document.DocumentElement
        Dim user As XmlElement = CType(root.SelectSingleNode("user"), XmlElement)
        ' Connected only when the attribute is exactly "true"; any other text or an absent
        ' attribute gives False.
        Connection = New ENCConnection(user.GetAttribute("name"), user.GetAttribute("ticket"), user.GetAttribute("connected") = "true")
        For Each group As XmlElement In user.SelectNodes("group")
            Connection.AddUserGroup(group.GetAttribute("name"))
        Next
        Dim collectionNode As XmlElement = CType(root.SelectSingleNode("collection"), XmlElement)
        Collection = New LanveTec.ENFramework.Collection(collectionNode.GetAttribute("name"), New CollectionType("Notebook"), collectionNode.GetAttribute("state"))
        Dim sectionNode As XmlElement = CType(root.SelectSingleNode("section"), XmlElement)
        Configuration = New SectionConfiguration(sectionNode.GetAttribute("name"))
        ' The configuration is registered as a section type on the connection before the section
        ' is built from it.
        Connection.SectionTypes.Add(Configuration)
        Section = New Section(Configuration)
        ' Child elements become fields in document order; AddField ignores element names it does
        ' not know.
        For Each node As XmlElement In sectionNode.ChildNodes.OfType(Of XmlElement)()
            AddField(node)
        Next
        View = New SectionSetView(Section, Collection)

        ' One host, over the same configuration and connection, is shared by the tool and the
        ' listener.
        Dim host As New AddinHost(Configuration, Connection)
        ' The first element inside the addin element named ENSubmitFT, which is where Save writes;
        ' without it the tool is built from the host alone.
        Dim saved As XmlElement = CType(root.SelectSingleNode("addin[@name='ENSubmitFT']/*"), XmlElement)
        Tool = If(saved Is Nothing, New ENSubmitFT(host), New ENSubmitFT(host, saved))
        Listener = New SupressEditSListener(host)
    End Sub

    Private Sub AddField(ByVal node As XmlElement)
        Dim name As String = node.GetAttribute("name")
        Select Case node.Name
            Case "propertylist"
                Dim field As New PropertyListField
                Dim cell As New PropertyListCell
                For Each p As XmlElement In node.SelectNodes("property")
                    ' Each property element both configures the field and supplies the cell's
                    ' value from its inner text.
                    field.Configurations.Add(New PropertyConfiguration With {.Name = p.GetAttribute("name")})
                    Dim type As Object = Nothing
                    ' Only kind "numeric" or "date" gets a type; any other kind leaves it Nothing.
                    If p.GetAttribute("kind") = "numeric" Then type = New NumericPropertyType
                    If p.GetAttribute("kind") = "date" Then type = New DateTimePropertyType
                    Dim instance As New PropertyInstance(p.GetAttribute("name"), type, p.GetAttribute("units"), p.InnerText)
                    ' When the instance holds a date it is rebuilt with the bias; Val reads a
                    ' missing bias as 0 and CInt rounds, so bias="2.5" gives 2.
                    If instance.DateValue IsNot Nothing Then instance.DateValue = New BiasedDate(instance.DateValue.LocalDate, CInt(Val(p.GetAttribute("bias"))))
                    cell.PropertyInstances.Add(instance)
                Next
                Section.AddField(New Field(name, field), cell)
            Case "table"
                Dim field As New TableField
                Dim cell As New TableSectionCell
                ' The table gets one row, and each property's inner text goes into that row's cell
                ' for the property.
                Dim row As New TableRow
                cell.Rows.Add(row)
                For Each p As XmlElement In node.SelectNodes("property")
                    field.Configurations.Add(New PropertyConfiguration With {.Name = p.GetAttribute("name")})
                    Dim tableProperty As New TableProperty(p.GetAttribute("name"))
                    cell.TableProperties.Add(tableProperty)
                    row.TableCells(tableProperty).SetCellValue(p.InnerText)
                Next
                Section.AddField(New Field(name, field), cell)
            Case "styledtext"
                Section.AddField(New Field(name, New StyledTextField), New StyledText With {.Text = node.InnerText})
            Case "structure"
                ' The file attribute is relative to the notebook's folder; ReadAllText throws if
                ' the file is missing.
                Dim file As String = IO.Path.Combine(IO.Path.GetDirectoryName(Path), node.GetAttribute("file"))
                Section.AddField(New Field(name, New ChemicalStructureField), New ChemicalStructure With {.Cdxml = IO.File.ReadAllText(file)})
        End Select
    End Sub

    ''' <summary>The tool's menu as the notebook builds it when it opens: nothing while the tool is hidden.</summary>
    Public Function ToolMenu() As List(Of MenuItemInfo)
        ' Both questions start at True, so a tool that leaves them alone counts as visible and
        ' enabled.
        Dim visible As New QuestionEventArgs(True)
        Tool.GetIsVisible(View, visible)
        Dim enabled As New QuestionEventArgs(True)
        Tool.GetIsEnabled(View, enabled)
        Dim style As New ToolGetTypeEventArgs
        Tool.GetStyle(View, style)
        Dim items As New List(Of MenuItemInfo)
        ' A hidden tool, or one whose style is not a menu, gets an empty list and LoadMenus is
        ' never called.
        If Not visible.Response OrElse style.ToolType <> ToolType.Menu Then Return items
        Dim load As New ToolMenuLoadEventArgs
        Tool.LoadMenus(View, load)
        For Each item As MenuItemInfo In load.MenuContainer.Items
            ' An enabled item under a disabled tool is returned disabled; a disabled item stays
            ' disabled.
            item.Enabled = item.Enabled AndAlso enabled.Response
            items.Add(item)
        Next
        Return items
    End Function

    Public Sub ClickTool(ByVal tag As String)
        Tool.MenuClicked(View, New ToolMenuItemClickedEventArgs(tag))
    End Sub

    ''' <summary>Opens the tool's configuration dialog; a changed configuration is written into the notebook file.</summary>
    Public Function Configure() As Boolean
        ' When Properties returns False nothing is written and the file stays as it was.
        If Not Tool.Properties() Then Return False
        Save()
        Return True
    End Function

    ''' <summary>Writes the section's values and the tool's configuration back into the notebook file.</summary>
    Public Sub Save()
        Dim root As XmlElement = Document.DocumentElement
        ' Walks the file's section elements, so each value returns to the element it came from;
        ' elements whose name is no configured field are skipped.
        For Each node As XmlElement In root.SelectSingleNode("section").ChildNodes.OfType(Of XmlElement)()
            Dim field As IField = Nothing
            If Not Configuration.Fields.TryGet(node.GetAttribute("name"), field) Then Continue For
            Dim value As Object = Section.SectionCells(field).Tag
            ' Styled text replaces the element's text; structure elements match no type here and
            ' are left unchanged.
            If TypeOf value Is StyledText Then node.InnerText = CType(value, StyledText).Text
            For Each p As XmlElement In node.SelectNodes("property")
                If TypeOf value Is PropertyListCell Then p.InnerText = CType(value, PropertyListCell).PropertyInstances(p.GetAttribute("name")).Value
                If TypeOf value Is TableSectionCell Then
                    Dim cell As TableSectionCell = CType(value, TableSectionCell)
                    ' For a table, the property element's name is wrapped in a Key to find the
                    ' property, then read from the first row.
                    p.InnerText = cell.TableRows(0).TableCells(cell.TableProperties(New Key(p.GetAttribute("name")))).Value
                End If
            Next
        Next
        Dim addin As XmlElement = CType(root.SelectSingleNode("addin[@name='ENSubmitFT']"), XmlElement)
        ' An addin element is appended when the file has none, so the next save finds and reuses
        ' it.
        If addin Is Nothing Then addin = CType(root.AppendChild(Document.CreateElement("addin")), XmlElement)
        ' RemoveAll also drops attributes, so the name is set again before the new configuration
        ' goes in.
        addin.RemoveAll()
        addin.SetAttribute("name", "ENSubmitFT")
        ' ImportNode deep-copies the tool's element into this document, which AppendChild requires
        ' of a node from any other document.
        addin.AppendChild(Document.ImportNode(Tool.ConfigXmlElement, True))
        Document.Save(Path)
    End Sub
End Class
