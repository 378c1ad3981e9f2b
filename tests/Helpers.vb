Imports System.Reflection
Imports LanveTec.ENStandard.Grid

''' <summary>The inventory server stand-in on a free loopback port, and the example notebook pointed at it.</summary>
Public Class Inventory
    Implements IDisposable

    Private Shared ReadOnly OutputFolder As String = IO.Path.GetDirectoryName(GetType(Inventory).Assembly.Location)
    Public ReadOnly Port As Integer
    Public ReadOnly Server As InventoryServer.Server

    Public Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Server = New InventoryServer.Server(Port, IO.Path.Combine(OutputFolder, "inventory-data.xml"))
        Server.Start()
    End Sub

    Public ReadOnly Property Data As InventoryServer.Inventory
        Get
            Return Server.Inventory
        End Get
    End Property

    ''' <summary>The example section, pointed at this server, after change has edited its file.</summary>
    Public Function Notebook(Optional ByVal change As Action(Of XmlDocument) = Nothing) As NotebookHost.Notebook
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "notebook-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim example As String = IO.Path.Combine(OutputFolder, "example")
        IO.File.Copy(IO.Path.Combine(example, "section-structure.cdxml"), IO.Path.Combine(folder, "section-structure.cdxml"))
        Dim document As New XmlDocument
        document.LoadXml(IO.File.ReadAllText(IO.Path.Combine(example, "section.xml")).Replace("127.0.0.1:8642", "127.0.0.1:" & Port))
        If change IsNot Nothing Then change(document)
        Dim path As String = IO.Path.Combine(folder, "section.xml")
        document.Save(path)
        Return NotebookHost.Notebook.Load(path)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Stop()
    End Sub
End Class

Public Module Helpers
    ''' <summary>Sets (or, with Nothing, removes) an attribute of the saved ENSubmitFT configuration.</summary>
    Public Sub SetConfig(ByVal document As XmlDocument, ByVal name As String, ByVal value As String)
        Dim config As XmlElement = CType(document.SelectSingleNode("/notebook/addin/configuration"), XmlElement)
        If value Is Nothing Then config.RemoveAttribute(name) Else config.SetAttribute(name, value)
    End Sub

    ''' <summary>Sets the text of a property of the section's Container property list.</summary>
    Public Sub SetProperty(ByVal document As XmlDocument, ByVal name As String, ByVal value As String)
        document.SelectSingleNode("/notebook/section/propertylist/property[@name='" & name & "']").InnerText = value
    End Sub

    Public Function Prop(ByVal notebook As NotebookHost.Notebook, ByVal name As String) As PropertyInstance
        Dim field As LanveTec.ENFramework.IField = Nothing
        notebook.Configuration.Fields.TryGet("Container", field)
        Return CType(notebook.Section.SectionCells(field).Tag, PropertyListCell).PropertyInstances(name)
    End Function

    ''' <summary>
    ''' Runs action; each form that opens meanwhile is handed to answer, which reads it and closes
    ''' it. A Windows Forms timer finds them, since a modal dialog runs a message loop.
    ''' </summary>
    Public Sub WithDialogs(ByVal action As Action, ByVal answer As Action(Of Form))
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If f.Visible AndAlso seen.Add(f) Then answer(f)
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
    End Sub

    ''' <summary>Runs action, closing every message box; answers their titles and texts as "title: text".</summary>
    Public Function Messages(ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        WithDialogs(action, Sub(f)
                                seen.Add(f.Text & ": " & MessageText(f))
                                f.Close()
                            End Sub)
        Return seen
    End Function

    ''' <summary>The text of a message box: Mono's message box form keeps it in a field.</summary>
    Public Function MessageText(ByVal form As Form) As String
        Dim field As FieldInfo = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, "", CStr(field.GetValue(form)))
    End Function

    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function
End Module
