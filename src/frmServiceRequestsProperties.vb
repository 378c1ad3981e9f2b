' Declares the designer half of a Windows Forms dialog. The constructor builds every control
' through InitializeComponent, and Dispose releases the designer's component container. The fields
' reference the controls: OK and Cancel buttons, radio-button and check-box options in group
' boxes, property combo boxes on two tab pages, and three data grids with check-box, text and
' combo columns. Private fields hold a connection, an XML element, section objects, an array, text
' and a grid cell position.
Imports LanveTec.ENFramework
Imports LanveTec.ENFramework.Addins
Imports System.Xml
Imports LanveTec.ENFramework.Common
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmServiceRequestsProperties
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' InitializeComponent must run before any control field is read, because each WithEvents field
	''' stays Nothing until it is assigned there.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		''This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call; from a finalizer, other managed
		' objects may already be gone, so they are not touched.
		If Disposing Then
			' The container is created only when the designer needs one, so it can be Nothing
			' here.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both paths so the form's own handle and child controls are always
		' released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets Handles clauses bind event handlers to these controls; assigning a new
	''' instance moves the handlers to it.
	''' </summary>
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblCheckServiceRequestCollections As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	''' <summary>
	''' Windows Forms makes radio buttons that share a parent container mutually exclusive, so the
	''' group box each one is placed in decides which options exclude each other.
	''' </summary>
	Public WithEvents _OptRegMethod_6 As System.Windows.Forms.RadioButton
	Public WithEvents _OptRegMethod_3 As System.Windows.Forms.RadioButton
	Public WithEvents _OptRegMethod_2 As System.Windows.Forms.RadioButton
	Public WithEvents _OptRegMethod_1 As System.Windows.Forms.RadioButton
	Public WithEvents _OptRegMethod_0 As System.Windows.Forms.RadioButton
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents FrameRegistrationOptions As System.Windows.Forms.GroupBox
	Public WithEvents _OptRegType_1 As System.Windows.Forms.RadioButton
	Public WithEvents _OptRegType_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents ChkCreateCompound As System.Windows.Forms.CheckBox
	Public WithEvents ChkRegisterStructure As System.Windows.Forms.CheckBox
	Public WithEvents ChkUpdateBatch As System.Windows.Forms.CheckBox
	Public WithEvents Frame10 As System.Windows.Forms.GroupBox
	Public WithEvents _tabMain_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cbRegFormPropListBatchNumberProperty As System.Windows.Forms.ComboBox
	Public WithEvents cbRegFormPropListRegNumberProperty As System.Windows.Forms.ComboBox
	Public WithEvents CbRegFormPropListTempIDProperty As System.Windows.Forms.ComboBox
	Public WithEvents cbRegFormPropList As System.Windows.Forms.ComboBox
	Public WithEvents _Label2_4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _Label2_3 As System.Windows.Forms.Label
	Public WithEvents _Label2_2 As System.Windows.Forms.Label
	Public WithEvents _Label2_1 As System.Windows.Forms.Label
	Public WithEvents _Label2_5 As System.Windows.Forms.Label
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents _tabMain_TabPage1 As System.Windows.Forms.TabPage
	''' <summary>
	''' These grid fields are Friend rather than Public, so only code in the same assembly can reach
	''' them.
	''' </summary>
	Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
	Friend WithEvents ValidateColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents FieldName As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Message As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents RegularExp As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Temp As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
	Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
	Friend WithEvents Mapped As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents PropertyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents MappedField As System.Windows.Forms.DataGridViewComboBoxColumn
	Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
#End Region

	''' <summary>
	''' A Boolean field starts as False until code sets it.
	''' </summary>
	Private mOK As Boolean
	''' <summary>
	''' Interface references start as Nothing, so these must be assigned before their members are
	''' called.
	''' </summary>
	Private mConnection As IConnection
	Private mConfigXml As XmlElement
    Private mSectionType As ISectionType
    Private mSectionSetView As Client.ISectionSetView
    ''' <summary>
    ''' A dynamic array has no elements until ReDim gives it bounds, and indexing it before then
    ''' throws.
    ''' </summary>
    Dim MyArray() As Boolean
    Dim UndoText As String
    ''' <summary>
    ''' Integer fields start at 0, which is also the first valid grid row and column index.
    ''' </summary>
    Private cCol As Integer
    Private cRow As Integer

End Class
