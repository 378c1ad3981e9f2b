' Stand-in for the notebook program's SDK (LanveTec.ENFramework), which can't be had here: the
' types the add-in uses, plus plain host-side classes that the example host and the tests build a
' section and a signed-in connection from.
Namespace LanveTec.ENFramework

    Public Interface IAddinHost
        ReadOnly Property Container As Object
    End Interface

    Public Interface IENConfigurationObject
        ReadOnly Property Connection As IConnection
    End Interface

    Public Interface IConnection
        Sub WriteLogStream(ByVal text As String)
        ReadOnly Property Session As Session
        ReadOnly Property CollectionTypes As List(Of ICollectionType)
        ReadOnly Property SectionTypes As List(Of ISectionType)
        ReadOnly Property LoggedInUserHomeCollection As ICollection
    End Interface

    Public Interface ICollection
        ReadOnly Property Name As String
        ReadOnly Property CollectionType As ICollectionType
        ReadOnly Property State As CollectionState
        ReadOnly Property Parents As List(Of IReference)
    End Interface

    Public Interface IReference
        ReadOnly Property Container As Object
    End Interface

    Public Interface ICollectionType
        ReadOnly Property Name As String
    End Interface

    Public Interface ISectionType
        ReadOnly Property Name As String
        ReadOnly Property Fields As FieldCollection
    End Interface

    Public Interface ISectionConfiguration
        ReadOnly Property Fields As FieldCollection
    End Interface

    Public Interface ISection
        ReadOnly Property SectionConfiguration As ISectionConfiguration
        ReadOnly Property SectionCells(ByVal field As IField) As ISectionCell
    End Interface

    Public Interface ISectionCell
        ReadOnly Property Tag As Object
    End Interface

    Public Interface IField
        ReadOnly Property Name As String
        ReadOnly Property Tag As Object
    End Interface

    ''' <summary>The session of the signed-in user; Tag is its ticket.</summary>
    Public Class Session
        Public Property Tag As Object
    End Class

    Public Class CollectionState
        Public Property Name As String
    End Class

    ''' <summary>A name to look an item up by.</summary>
    Public Class Key
        Public ReadOnly Property Name As String

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>The fields of a section configuration, in order, found by name.</summary>
    Public Class FieldCollection
        Inherits List(Of IField)

        Public Function TryGet(ByVal name As String, ByRef field As IField) As Boolean
            field = Find(Function(f) f.Name = name)
            Return field IsNot Nothing
        End Function
    End Class

    Public NotInheritable Class ErrorReport
        Private Sub New()
        End Sub

        ''' <summary>Logs the error to the connection, when there is one, and shows it.</summary>
        Public Shared Sub Show(ByVal ex As Exception, ByVal title As String, ByVal connection As IConnection)
            If connection IsNot Nothing Then connection.WriteLogStream(title & ": " & ex.Message)
            System.Windows.Forms.MessageBox.Show(ex.Message, title, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Sub
    End Class

    ' ---- Plain host-side classes ----

    Public Class Field
        Implements IField

        Public Sub New(ByVal name As String, ByVal tag As Object)
            Me.Name = name
            Me.Tag = tag
        End Sub

        Public ReadOnly Property Name As String Implements IField.Name
        Public ReadOnly Property Tag As Object Implements IField.Tag
    End Class

    Public Class SectionCell
        Implements ISectionCell

        Public Sub New(ByVal tag As Object)
            Me.Tag = tag
        End Sub

        Public ReadOnly Property Tag As Object Implements ISectionCell.Tag
    End Class

    Public Class Section
        Implements ISection

        Private ReadOnly mCells As New Dictionary(Of IField, ISectionCell)

        Public Sub New(ByVal configuration As ISectionConfiguration)
            SectionConfiguration = configuration
        End Sub

        Public ReadOnly Property SectionConfiguration As ISectionConfiguration Implements ISection.SectionConfiguration

        Public ReadOnly Property SectionCells(ByVal field As IField) As ISectionCell Implements ISection.SectionCells
            Get
                Dim cell As ISectionCell = Nothing
                mCells.TryGetValue(field, cell)
                Return cell
            End Get
        End Property

        ''' <summary>Adds a field to the configuration and its cell, holding value, to the section.</summary>
        Public Sub AddField(ByVal field As IField, ByVal value As Object)
            SectionConfiguration.Fields.Add(field)
            mCells(field) = New SectionCell(value)
        End Sub
    End Class

    Public Class CollectionType
        Implements ICollectionType

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String Implements ICollectionType.Name
    End Class

    Public Class Reference
        Implements IReference

        Public Sub New(ByVal container As Object)
            Me.Container = container
        End Sub

        Public ReadOnly Property Container As Object Implements IReference.Container
    End Class

    Public Class Collection
        Implements ICollection

        Public Sub New(ByVal name As String, ByVal type As ICollectionType, ByVal stateName As String)
            Me.Name = name
            CollectionType = type
            State = New CollectionState With {.Name = stateName}
        End Sub

        Public ReadOnly Property Name As String Implements ICollection.Name
        Public ReadOnly Property CollectionType As ICollectionType Implements ICollection.CollectionType
        Public ReadOnly Property State As CollectionState Implements ICollection.State
        Public ReadOnly Property Parents As New List(Of IReference) Implements ICollection.Parents
    End Class

    ''' <summary>The add-in's host: the section's configuration as container, and the connection.</summary>
    Public Class AddinHost
        Implements IAddinHost, IENConfigurationObject

        Public Sub New(ByVal container As Object, ByVal connection As IConnection)
            Me.Container = container
            Me.Connection = connection
        End Sub

        Public ReadOnly Property Container As Object Implements IAddinHost.Container
        Public ReadOnly Property Connection As IConnection Implements IENConfigurationObject.Connection
    End Class

End Namespace

Namespace LanveTec.ENFramework.Server

    Public Interface IENCommandHandler
        Function DoCommand(ByVal verbNode As XmlElement, ByVal resultDoc As XmlDocument) As XmlElement
    End Interface

End Namespace
