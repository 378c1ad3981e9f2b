' Stand-in for the notebook program's client SDK (LanveTec.ENFramework.Client): the interfaces a
' form tool and a section listener implement or call, and plain host-side classes for them.
Imports LanveTec.ENFramework.Server

Namespace LanveTec.ENFramework.Client

    Public Interface IENCommand
        Sub Clicked(ByVal sender As Object, ByVal e As ToolClickedEventArgs)
        Sub GetIsEnabled(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs)
        Sub GetIsVisible(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs)
        Sub GetStyle(ByVal sender As Object, ByVal e As ToolGetTypeEventArgs)
        Sub LoadMenus(ByVal sender As Object, ByVal e As ToolMenuLoadEventArgs)
        Sub MenuClicked(ByVal sender As Object, ByVal e As ToolMenuItemClickedEventArgs)
    End Interface

    Public Interface IENCConfigurableAddin
        Function Properties() As Boolean
    End Interface

    Public Interface IENCSectionConfiguration
        Event SectionAddEnabled As EventHandler(Of SectionAddEnabledEventArgs)
        Event SectionRenameEnabled As EventHandler(Of SectionQuestionEventArgs)
        Event SectionMoveEnabled As EventHandler(Of SectionMoveEnabledEventArgs)
        Event SectionDeleteEnabled As EventHandler(Of SectionQuestionEventArgs)
        Event SectionDuplicateEnabled As EventHandler(Of SectionDuplicateEnabledEventArgs)
    End Interface

    Public Interface ISectionSetView
        ReadOnly Property SelectedSection As ISection
        ReadOnly Property SectionSet As SectionSet
        ReadOnly Property ConnectionView As ConnectionView
    End Interface

    ''' <summary>A question put to section listeners: Response is True until one answers.</summary>
    Public Class SectionQuestionEventArgs
        Inherits System.Windows.Forms.QuestionEventArgs

        Public Sub New()
            MyBase.New(True)
        End Sub
    End Class

    Public Class SectionAddEnabledEventArgs
        Inherits SectionQuestionEventArgs
    End Class

    Public Class SectionMoveEnabledEventArgs
        Inherits SectionQuestionEventArgs
    End Class

    Public Class SectionDuplicateEnabledEventArgs
        Inherits SectionQuestionEventArgs
    End Class

    Public Class ToolClickedEventArgs
        Inherits EventArgs
    End Class

    Public Enum ToolType
        Button
        Menu
    End Enum

    Public Class ToolGetTypeEventArgs
        Inherits EventArgs

        Public Property ToolType As ToolType = ToolType.Button
    End Class

    Public Class MenuItemInfo
        Public Property Caption As String
        Public Property Enabled As Boolean
        Public Property Checked As Boolean
        Public Property Tag As String
    End Class

    ''' <summary>The items a tool adds to its menu, in order, for the host to show.</summary>
    Public Class MenuContainer
        Public ReadOnly Property Items As New List(Of MenuItemInfo)

        Public Sub Add(ByVal caption As String, ByVal enabled As Boolean, ByVal checked As Boolean, ByVal tag As String)
            Items.Add(New MenuItemInfo With {.Caption = caption, .Enabled = enabled, .Checked = checked, .Tag = tag})
        End Sub
    End Class

    Public Class ToolMenuLoadEventArgs
        Inherits EventArgs

        Public ReadOnly Property MenuContainer As New MenuContainer
    End Class

    Public Class ToolMenuItemClickedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal menuTag As String)
            Me.MenuTag = menuTag
        End Sub

        Public ReadOnly Property MenuTag As String
    End Class

    Public NotInheritable Class XmlCommand
        Private Sub New()
        End Sub

        ''' <summary>Appends the verb under the document's root element, making one when there is none.</summary>
        Public Shared Function AppendCommand(ByVal document As XmlDocument, ByVal verbName As String) As XmlElement
            If document.DocumentElement Is Nothing Then document.AppendChild(document.CreateElement("COMMANDS"))
            Return CType(document.DocumentElement.AppendChild(document.CreateElement(verbName)), XmlElement)
        End Function
    End Class

    Public Class SectionSet
        Public Property Collection As Object
    End Class

    Public Class ConnectionView
        Public Property SelectedCollection As ICollection
    End Class

    ''' <summary>The view the host shows a section in: the sender of the tool's calls.</summary>
    Public Class SectionSetView
        Implements ISectionSetView

        Public Sub New(ByVal section As ISection, ByVal collection As ICollection)
            SelectedSection = section
            SectionSet = New SectionSet With {.Collection = collection}
            ConnectionView = New ConnectionView With {.SelectedCollection = collection}
        End Sub

        Public Property SelectedSection As ISection Implements ISectionSetView.SelectedSection
        Public ReadOnly Property SectionSet As SectionSet Implements ISectionSetView.SectionSet
        Public ReadOnly Property ConnectionView As ConnectionView Implements ISectionSetView.ConnectionView
    End Class

    ''' <summary>A section's configuration: its fields, and the questions put to listeners before a section is edited.</summary>
    Public Class SectionConfiguration
        Implements ISectionConfiguration, ISectionType, IENCSectionConfiguration

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String Implements ISectionType.Name
        Public ReadOnly Property Fields As New FieldCollection Implements ISectionConfiguration.Fields, ISectionType.Fields

        Public Event SectionAddEnabled As EventHandler(Of SectionAddEnabledEventArgs) Implements IENCSectionConfiguration.SectionAddEnabled
        Public Event SectionRenameEnabled As EventHandler(Of SectionQuestionEventArgs) Implements IENCSectionConfiguration.SectionRenameEnabled
        Public Event SectionMoveEnabled As EventHandler(Of SectionMoveEnabledEventArgs) Implements IENCSectionConfiguration.SectionMoveEnabled
        Public Event SectionDeleteEnabled As EventHandler(Of SectionQuestionEventArgs) Implements IENCSectionConfiguration.SectionDeleteEnabled
        Public Event SectionDuplicateEnabled As EventHandler(Of SectionDuplicateEnabledEventArgs) Implements IENCSectionConfiguration.SectionDuplicateEnabled

        ''' <summary>Asks the listeners whether the notebook may Add, Rename, Move, Delete or Duplicate a section.</summary>
        Public Function Ask(ByVal question As String) As Boolean
            Select Case question
                Case "Add"
                    Dim e As New SectionAddEnabledEventArgs
                    RaiseEvent SectionAddEnabled(Me, e)
                    Return e.Response
                Case "Rename"
                    Dim e As New SectionQuestionEventArgs
                    RaiseEvent SectionRenameEnabled(Me, e)
                    Return e.Response
                Case "Move"
                    Dim e As New SectionMoveEnabledEventArgs
                    RaiseEvent SectionMoveEnabled(Me, e)
                    Return e.Response
                Case "Delete"
                    Dim e As New SectionQuestionEventArgs
                    RaiseEvent SectionDeleteEnabled(Me, e)
                    Return e.Response
                Case "Duplicate"
                    Dim e As New SectionDuplicateEnabledEventArgs
                    RaiseEvent SectionDuplicateEnabled(Me, e)
                    Return e.Response
            End Select
            Throw New ArgumentException("Unknown section question: " & question)
        End Function
    End Class

    ''' <summary>
    ''' The signed-in connection. It stands in for the notebook's server too: DoCommands hands each
    ''' verb to the command handler that the verb's path names.
    ''' </summary>
    Public Class ENCConnection
        Implements IConnection

        Private ReadOnly mAddins As New List(Of Object)
        Private ReadOnly mHome As Collection
        Private ReadOnly mUserGroupType As New CollectionType("User Group")

        Public Event LogWritten As EventHandler(Of String)

        Public Sub New(ByVal userName As String, ByVal ticket As String, ByVal connected As Boolean)
            Me.UserName = userName
            Session = New Session With {.Tag = ticket}
            IsConnected = connected
            mHome = New Collection(userName, New CollectionType("Home"), "")
            CollectionTypes.Add(mUserGroupType)
        End Sub

        Public ReadOnly Property UserName As String
        Public Property IsConnected As Boolean
        Public ReadOnly Property Log As New List(Of String)
        Public ReadOnly Property Session As Session Implements IConnection.Session
        Public ReadOnly Property CollectionTypes As New List(Of ICollectionType) Implements IConnection.CollectionTypes
        Public ReadOnly Property SectionTypes As New List(Of ISectionType) Implements IConnection.SectionTypes

        Public ReadOnly Property LoggedInUserHomeCollection As ICollection Implements IConnection.LoggedInUserHomeCollection
            Get
                Return mHome
            End Get
        End Property

        ''' <summary>Makes the signed-in user a member of the named user group.</summary>
        Public Sub AddUserGroup(ByVal name As String)
            mHome.Parents.Add(New Reference(New Collection(name, mUserGroupType, "")))
        End Sub

        Public Sub WriteLogStream(ByVal text As String) Implements IConnection.WriteLogStream
            Log.Add(text)
            RaiseEvent LogWritten(Me, text)
        End Sub

        ''' <summary>Makes an add-in known to the connection; the answer is the path AppendPath writes.</summary>
        Friend Function Register(ByVal addin As Object) As String
            mAddins.Add(addin)
            Return CStr(mAddins.Count - 1)
        End Function

        ''' <summary>Runs each verb of the command document; answers the last handler's status inside a result document.</summary>
        Public Function DoCommands(ByVal commands As XmlDocument) As XmlElement
            Dim result As New XmlDocument
            Dim root As XmlElement = CType(result.AppendChild(result.CreateElement("RESULTS")), XmlElement)
            For Each verb As XmlElement In commands.DocumentElement.ChildNodes
                Dim path As XmlAttribute = CType(verb.SelectSingleNode(".//@path"), XmlAttribute)
                Dim handler As IENCommandHandler = CType(mAddins(CInt(path.Value)), IENCommandHandler)
                root.AppendChild(handler.DoCommand(verb, result))
            Next
            Return root
        End Function
    End Class

End Namespace
