' Stand-in for the notebook program's standard add-in library (LanveTec.ENStandard and its
' Grid, DataTypes, Text and Chemistry namespaces): the base classes of add-ins and the field and
' cell types of a section, with only what the add-in and its host example use.
Imports LanveTec.ENFramework
Imports LanveTec.ENFramework.Client

Namespace LanveTec.ENStandard

    Public MustInherit Class ENAddin
        Public Sub New(ByVal host As IAddinHost)
            Me.Host = host
        End Sub

        Public ReadOnly Property Host As IAddinHost
    End Class

    ''' <summary>An add-in whose configuration is one XML element, which the host saves and hands back.</summary>
    Public MustInherit Class XmlConfigAddin
        Inherits ENAddin

        Private ReadOnly mPath As String

        Public Sub New(ByVal host As IAddinHost)
            MyBase.New(host)
            ConfigXmlElement = New XmlDocument().CreateElement(NodeName)
            Dim server As ENCConnection = TryCast(Connection, ENCConnection)
            If server IsNot Nothing Then mPath = server.Register(Me)
        End Sub

        Public Sub New(ByVal host As IAddinHost, ByVal initialData As XmlElement)
            Me.New(host)
            UpdateMembers(initialData)
        End Sub

        Public Property ConfigXmlElement As XmlElement

        Public ReadOnly Property Connection As IConnection
            Get
                Return CType(Host, IENConfigurationObject).Connection
            End Get
        End Property

        Protected Overridable Sub UpdateMembers(ByVal contents As XmlElement)
            ConfigXmlElement = contents
        End Sub

        Protected Overridable ReadOnly Property NodeName As String
            Get
                Return "configuration"
            End Get
        End Property

        ''' <summary>Writes into a command which add-in it is for.</summary>
        Public Function AppendPath(ByVal element As XmlElement) As XmlElement
            element.SetAttribute("path", mPath)
            Return element
        End Function
    End Class

    Public Module NonNull
        Public Function NonNullString(ByVal value As Object) As String
            If value Is Nothing Then Return ""
            Return value.ToString()
        End Function
    End Module

End Namespace

Namespace LanveTec.ENStandard.DataTypes

    ''' <summary>A date as the user entered it, with the bias in minutes that gives universal time.</summary>
    Public Class BiasedDate
        Public Sub New(ByVal localDate As DateTime, ByVal bias As Integer)
            Me.LocalDate = localDate
            Me.Bias = bias
        End Sub

        Public ReadOnly Property LocalDate As DateTime
        Public ReadOnly Property Bias As Integer
    End Class

End Namespace

Namespace LanveTec.ENStandard.Grid

    Public Class PropertyConfiguration
        Public Property Name As String
    End Class

    Public Class PropertyListField
        Public ReadOnly Property Configurations As New List(Of PropertyConfiguration)
    End Class

    Public Class TableField
        Public ReadOnly Property Configurations As New List(Of PropertyConfiguration)
    End Class

    Public Class NumericPropertyType
    End Class

    Public Class DateTimePropertyType
    End Class

    ''' <summary>A value in a grid; Value is its text. A date's value is also kept as a BiasedDate.</summary>
    Public MustInherit Class GridValue
        Public Property Value As String
        Public Property DateValue As DataTypes.BiasedDate
        Public Property PropertyType As Object

        Public Sub SetCellValue(ByVal value As String)
            Me.Value = value
            If TypeOf PropertyType Is DateTimePropertyType Then
                Dim parsed As DateTime
                Dim bias As Integer = If(DateValue Is Nothing, 0, DateValue.Bias)
                DateValue = If(DateTime.TryParse(value, parsed), New DataTypes.BiasedDate(parsed, bias), Nothing)
            End If
        End Sub
    End Class

    Public MustInherit Class DataGridCell
        Inherits GridValue

        Public Property PropertyUnits As String
    End Class

    Public Class PropertyInstance
        Inherits DataGridCell

        Public Event ColorsChanged As EventHandler

        Public Sub New(ByVal name As String, ByVal type As Object, ByVal units As String, ByVal value As String)
            Me.Name = name
            PropertyType = type
            PropertyUnits = units
            SetCellValue(value)
        End Sub

        Public ReadOnly Property Name As String
        ''' <summary>The text colour as an OLE colour; 0 is black.</summary>
        Public Property ForeColor As Integer

        Public Sub OnColorsChanged()
            RaiseEvent ColorsChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class PropertyInstances
        Inherits List(Of PropertyInstance)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As PropertyInstance
            Get
                Return Find(Function(p) p.Name = name)
            End Get
        End Property
    End Class

    Public Class PropertyListCell
        Public ReadOnly Property PropertyInstances As New PropertyInstances
    End Class

    Public Class TableProperty
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
    End Class

    Public Class TableCell
        Inherits DataGridCell
    End Class

    Public Class TableRow
        Private ReadOnly mCells As New Dictionary(Of TableProperty, TableCell)

        Public ReadOnly Property TableCells(ByVal [property] As TableProperty) As TableCell
            Get
                If Not mCells.ContainsKey([property]) Then mCells([property]) = New TableCell
                Return mCells([property])
            End Get
        End Property
    End Class

    Public Class TableProperties
        Inherits List(Of TableProperty)

        Default Public Overloads ReadOnly Property Item(ByVal key As Key) As TableProperty
            Get
                Return Find(Function(p) p.Name = key.Name)
            End Get
        End Property

        Public Function TryGet(ByVal name As String, ByRef [property] As TableProperty) As Boolean
            [property] = Item(New Key(name))
            Return [property] IsNot Nothing
        End Function
    End Class

    Public Class TableSectionCell
        Public ReadOnly Property TableProperties As New TableProperties
        Public ReadOnly Property Rows As New List(Of TableRow)

        Public ReadOnly Property TableRows(ByVal index As Integer) As TableRow
            Get
                Return Rows(index)
            End Get
        End Property
    End Class

End Namespace

Namespace LanveTec.ENStandard.Text

    Public Class StyledTextField
    End Class

    Public Class StyledText
        Public Property Text As String
    End Class

End Namespace

Namespace LanveTec.ENStandard.Chemistry

    Public Class ChemicalStructureField
    End Class

    Public Class ChemicalStructure
        Public Property Cdxml As String
    End Class

    ''' <summary>
    ''' The structure drawing control is not rebuilt: the drawing keeps the data it is given, and
    ''' reading it as chemical/x-cdx gives those bytes (Base64 text when DataEncoded is set).
    ''' </summary>
    Public Class StructureDrawing
        Private mBytes As Byte()

        Public Property DataEncoded As Boolean

        Public Property Data(ByVal mimeType As String) As Object
            Get
                If mimeType <> "chemical/x-cdx" Then Return System.Text.Encoding.UTF8.GetString(mBytes)
                If DataEncoded Then Return Convert.ToBase64String(mBytes)
                Return mBytes
            End Get
            Set(ByVal value As Object)
                mBytes = If(TypeOf value Is Byte(), CType(value, Byte()), System.Text.Encoding.UTF8.GetBytes(CStr(value)))
            End Set
        End Property
    End Class

    Public Class EditStructureForm
        Inherits System.Windows.Forms.Form

        Public ReadOnly Property Drawing As New StructureDrawing
    End Class

End Namespace
