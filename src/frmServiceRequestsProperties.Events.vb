' Lets the user edit an inventory-integration configuration held as an XmlElement and returns the
' result to the caller. The caller calls Initialize first, then shows the form and reads OK and
' ConfigXml after it hides. On load the form runs its fill routines. Each drop-down list is
' rebuilt from the section type's fields whenever it opens, and keystrokes in those lists are
' discarded, so values can only be picked. OK rebuilds the whole configuration element from the
' controls before hiding the form. Cancel only hides it, leaving the stored element and flag as
' they were.
Imports LanveTec.ENFramework
Imports LanveTec.ENFramework.Client
Imports LanveTec.ENFramework.Services
Imports LanveTec.ENMarket
Imports LanveTec.ENStandard
Imports LanveTec.ENStandard.DataTypes
Imports LanveTec.ENStandard.Grid
Imports LanveTec.ENStandard.Utility
Imports System.Xml

Partial Friend Class frmServiceRequestsProperties
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Becomes True only in cmdOK_Click, after ConstructConfigXmlString has finished without error.
	''' Cancel leaves it unchanged.
	''' </summary>
	Public ReadOnly Property OK() As Boolean
		Get
			
			OK = mOK
			
		End Get
	End Property
	
	Public Property ConfigXml() As XmlElement
		Get
			
			ConfigXml = mConfigXml
			
		End Get
		Set(ByVal value As XmlElement)
			' Stores a clone, so later edits here never touch the caller's element. The getter
			' returns the stored element itself. A Nothing value fails at Clone with a
			' NullReferenceException.
			mConfigXml = CType(value.Clone(), XmlElement)
		End Set
	End Property
	
	''' <summary>
	''' Must run before the form is shown, because Load and the drop-down handlers read these
	''' fields. With no connection, the fill routines add nothing and error boxes get Nothing as
	''' their connection.
	''' </summary>
	Public Sub Initialize(ByVal Connection As IConnection, ByVal ConfigXml As XmlElement, ByVal sectionType As ISectionType, ByVal sectionSetView As ISectionSetView)
		
		mConnection = Connection
		' Cloned for the same reason as in the ConfigXml setter.
		mConfigXml = CType(ConfigXml.Clone(), XmlElement)
        mSectionType = sectionType
        mSectionSetView = sectionSetView
		
	End Sub
	
	Private Sub cbRegFormPropList_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles cbRegFormPropList.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        Dim Shift As Integer = eventArgs.KeyData \ &H10000
        KeyCode = 0
	End Sub
	
	Private Sub cbRegFormPropList_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles cbRegFormPropList.KeyPress
        ' The typed character is replaced by Chr(0) and marked handled, so every keystroke is
        ' dropped and the text can change only by picking a list entry.
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	Private Sub cbRegFormPropList_DropDown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cbRegFormPropList.DropDown
		' Any error jumps to PROC_EXIT and is shown there. The normal path also falls through
		' PROC_EXIT, where Err.Number is 0, so nothing is shown.
		On Error GoTo PROC_EXIT
		
        ' Cleared on every opening so the list always matches mSectionType's current fields.
        ' Unlike the sub-lists, no blank entry is added.
        cbRegFormPropList.Items.Clear()

		If mSectionType IsNot Nothing Then
			Dim fld As IField
            For Each fld In mSectionType.Fields
                ' Only fields tagged with a PropertyListField are offered. The three dependent
                ' lists look the chosen name up again and read its Configurations.
                If TypeOf fld.Tag Is PropertyListField Then
                    With cbRegFormPropList
                        .Items.Add(fld.Name)
                    End With
                End If
            Next
		End If

PROC_EXIT: 
		If Err.Number Then ErrorUtil.ErrorMsgBox(Err, "Inventory integration", mConnection)
		On Error GoTo 0
	End Sub
	
	Private Sub cbRegFormPropListBatchNumberProperty_DropDown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cbRegFormPropListBatchNumberProperty.DropDown
		On Error GoTo PROC_EXIT
		
		Dim subList As PropertyListField
		cbRegFormPropListBatchNumberProperty.Items.Clear()
		If mSectionType IsNot Nothing Then
			Dim Field As IField = Nothing
			' Looks up the field named by the text of cbRegFormPropList. If none is chosen, the
			' name is not found, or the tag is another type, subList stays Nothing and this list
			' stays empty.
			If mSectionType.Fields.TryGet(cbRegFormPropList.Text, Field) Then
				If TypeOf Field.Tag Is PropertyListField Then
					subList = CType(Field.Tag, PropertyListField)
				End If
			End If
			If subList IsNot Nothing Then
				Dim config As PropertyConfiguration
				With cbRegFormPropListBatchNumberProperty
					' The leading blank entry lets the user clear the choice, which is then saved
					' as an empty attribute.
					.Items.Add("")
					For Each config In subList.Configurations
						.Items.Add(config.Name)
					Next
				End With
			End If
		End If

PROC_EXIT: 
		If Err.Number Then ErrorUtil.ErrorMsgBox(Err, "Inventory integration", mConnection)
		On Error GoTo 0
	End Sub
	
	Private Sub cbRegFormPropListBatchNumberProperty_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles cbRegFormPropListBatchNumberProperty.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        Dim Shift As Integer = eventArgs.KeyData \ &H10000
        KeyCode = 0
	End Sub
	
	Private Sub cbRegFormPropListBatchNumberProperty_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles cbRegFormPropListBatchNumberProperty.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	Private Sub cbRegFormPropListRegNumberProperty_DropDown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cbRegFormPropListRegNumberProperty.DropDown
		On Error GoTo PROC_EXIT
		
		Dim subList As PropertyListField
		cbRegFormPropListRegNumberProperty.Items.Clear()
		If mSectionType IsNot Nothing Then
			Dim Field As IField = Nothing
			' Same lookup as the batch-number list: the entries come from whichever property list
			' is currently chosen in cbRegFormPropList.
			If mSectionType.Fields.TryGet(cbRegFormPropList.Text, Field) Then
				If TypeOf Field.Tag Is PropertyListField Then
					subList = CType(Field.Tag, PropertyListField)
				End If
			End If
			If subList IsNot Nothing Then
				Dim config As PropertyConfiguration
				With cbRegFormPropListRegNumberProperty
					.Items.Add("")
					For Each config In subList.Configurations
						.Items.Add(config.Name)
					Next
				End With
			End If
		End If

PROC_EXIT: 
		If Err.Number Then ErrorUtil.ErrorMsgBox(Err, "Inventory integration", mConnection)
		On Error GoTo 0
	End Sub
	
	Private Sub cbRegFormPropListRegNumberProperty_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles cbRegFormPropListRegNumberProperty.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        Dim Shift As Integer = eventArgs.KeyData \ &H10000
        KeyCode = 0
	End Sub
	
	Private Sub cbRegFormPropListRegNumberProperty_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles cbRegFormPropListRegNumberProperty.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	Private Sub cbRegFormPropListTempIDProperty_DropDown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CbRegFormPropListTempIDProperty.DropDown
		On Error GoTo PROC_EXIT
		
		Dim field As IField = Nothing
        Dim subList As PropertyListField
		CbRegFormPropListTempIDProperty.Items.Clear()
		If mConnection IsNot Nothing Then
			' Unlike the other two dependent lists, this one is filled only when a connection is
			' set, and the tag is cast without a type test. Names chosen from cbRegFormPropList
			' always carry a PropertyListField tag.
			If mSectionType IsNot Nothing Then
				If mSectionType.Fields.TryGet(cbRegFormPropList.Text, field) Then
					subList = CType(field.Tag, PropertyListField)
					Dim config As PropertyConfiguration
					With CbRegFormPropListTempIDProperty
						.Items.Add("")
						For Each config In subList.Configurations
							.Items.Add(config.Name)
						Next
					End With
				End If
			End If
		End If

PROC_EXIT: 
		If Err.Number Then ErrorUtil.ErrorMsgBox(Err, "Inventory integration", mConnection)
		On Error GoTo 0
	End Sub
	
	Private Sub cbRegFormPropListTempIDProperty_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles CbRegFormPropListTempIDProperty.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        Dim Shift As Integer = eventArgs.KeyData \ &H10000
        KeyCode = 0
	End Sub
	
	Private Sub cbRegFormPropListTempIDProperty_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles CbRegFormPropListTempIDProperty.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	Private Sub frmServiceRequestsProperties_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		With Me
			
			Try
				
				' Selects the first tab, then fills in this order. An exception is reported and
				' the dialog still opens with whatever was already filled.
				.tabMain.SelectedIndex = 0
				FillConfigurationProperties()
				
				FillMoreConfigurationProperties()
				
				FillMoreConfigurationPropertiesForBatch()
				
			Catch ex As Exception
				ErrorReport.Show(ex, "Inventory integration", mConnection)
			End Try
			
		End With
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdCancel.Click
		' Hides rather than closes, so the caller can still read OK and ConfigXml, which keep
		' their earlier values.
		Me.Hide()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdOK.Click
		
		On Error GoTo PROC_EXIT
		
		' Runs before mOK is set. If building fails, control jumps to PROC_EXIT, so mOK is not set
		' and the form stays open with the error shown.
		ConstructConfigXmlString()
		
		mOK = True
		
		Me.Hide()
		
PROC_EXIT: 
		If Err.Number Then ErrorUtil.ErrorMsgBox(Err, "Inventory integration", mConnection)
		On Error GoTo 0
		
	End Sub
	
	Private Sub cbSaltSolvateSourceProperty_KeyDown(ByRef KeyCode As Integer, ByRef Shift As Integer)
		KeyCode = 0
	End Sub
	
	Private Sub cbSaltSolvateSourceProperty_KeyPress(ByRef KeyAscii As Integer)
		KeyAscii = 0
	End Sub
	
	Private Sub cbSolvateDTNameTableProperty_KeyDown(ByRef KeyCode As Integer, ByRef Shift As Integer)
		KeyCode = 0
	End Sub
	
	Private Sub cbSolvateDTNameTableProperty_KeyPress(ByRef KeyAscii As Integer)
		KeyAscii = 0
	End Sub
	
	Private Sub FillCollectionTypes(ByVal cb As System.Windows.Forms.ComboBox)
		On Error GoTo PROC_EXIT
		
		Dim CollType As ICollectionType
		
		' Fills only an empty combo, so repeated calls do not duplicate entries. Nothing is added
		' without a connection or when there are no collection types.
		If cb.Items.Count = 0 And mConnection IsNot Nothing Then
			If mConnection.CollectionTypes.Count > 0 Then
				With cb
					.Items.Add("")
					For Each CollType In mConnection.CollectionTypes
						.Items.Add(CollType.Name)
					Next
				End With
			End If
		End If

PROC_EXIT: 
		If Err.Number Then ErrorUtil.ErrorMsgBox(Err, "Inventory integration", mConnection)
		On Error GoTo 0
	End Sub
	
	Private Sub FillSectiontypes(ByVal cb As System.Windows.Forms.ComboBox)
		On Error GoTo PROC_EXIT
		
		Dim SectionType As ISectionType
		
		' Same empty-only rule as FillCollectionTypes, here listing section types after a blank
		' entry.
		If cb.Items.Count = 0 And mConnection IsNot Nothing Then
			If mConnection.SectionTypes.Count > 0 Then
				With cb
					.Items.Add("")
					For Each SectionType In mConnection.SectionTypes
						.Items.Add(SectionType.Name)
					Next
				End With
			End If
		End If

PROC_EXIT: 
		If Err.Number Then ErrorUtil.ErrorMsgBox(Err, "Inventory integration", mConnection)
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' Builds a brand-new "configuration" element rather than editing mConfigXml, so any attribute
	''' not written here is absent from the result.
	''' </summary>
	Private Sub ConstructConfigXmlString()
		Dim xdoc As Xml.XmlDocument = New Xml.XmlDocument()
		Dim element As XmlElement
        element = xdoc.CreateElement("configuration")
		With Me
			Dim idx As Integer
			Dim numfields As Integer
			
			'Get credentials
			
			element.SetAttribute("UpdateBatch", .ChkUpdateBatch.Checked)
			' Boolean values are written as the strings "True" or "False".
			element.SetAttribute("RegisterStructure", .ChkRegisterStructure.Checked)
			' PrintBarcode is taken from ChkCreateCompound.
			element.SetAttribute("PrintBarcode", .ChkCreateCompound.Checked)
			
			' If neither option is checked, reg_type is not written.
			If .OptRegType.Item(0).Checked = True Then ' Permanent
				element.SetAttribute("reg_type", "RegPerm")
			ElseIf .OptRegType.Item(1).Checked = True Then ' Temp 
				element.SetAttribute("reg_type", "RegTemp")
			End If
			
			' Only option indexes 0 to 3 and 6 are mapped. With any other index checked,
			' reg_method is not written.
			If .OptRegMethod.Item(0).Checked = True Then ' UniqueDeleteTemp 
				element.SetAttribute("reg_method", "UniqueDeleteTemp")
			ElseIf .OptRegMethod.Item(1).Checked = True Then ' Unique
				element.SetAttribute("reg_method", "Unique")
			ElseIf .OptRegMethod.Item(2).Checked = True Then ' Override 
				element.SetAttribute("reg_method", "Override")
			ElseIf .OptRegMethod.Item(3).Checked = True Then ' NewBatch 
				element.SetAttribute("reg_method", "NewBatch")
			ElseIf .OptRegMethod.Item(6).Checked = True Then ' Prompt
				element.SetAttribute("reg_method", "Prompt")
			End If
			
			'Get Field to Link Request on - Fields listed on Subsection of "Request Reg Form" section 
			
			element.SetAttribute("reg_form_proplist", .cbRegFormPropList.Text)
			' Blank selections from the lists' leading empty entries are stored as empty strings.
			element.SetAttribute("reg_form_proplist_tempid_prop", .CbRegFormPropListTempIDProperty.Text)
            element.SetAttribute("reg_form_proplist_regnumber_prop", .cbRegFormPropListRegNumberProperty.Text)
            element.SetAttribute("reg_form_proplist_batchnumber_prop", .cbRegFormPropListBatchNumberProperty.Text)

			' Only the SetInConfig choice writes username and password. The other two choices
			' write just credentials_opt.
			If .OptCredentials.Item(0).Checked = True Then
				element.SetAttribute("credentials_opt", "SetInConfig")
				element.SetAttribute("password", .txtPassword.Text)
				element.SetAttribute("username", .TxtUsername.Text)
			ElseIf .OptCredentials.Item(1).Checked = True Then ' ELNCredentials
				element.SetAttribute("credentials_opt", "ELNCredentials")
			ElseIf .OptCredentials.Item(2).Checked = True Then ' Prompt
				element.SetAttribute("credentials_opt", "Prompt")
			End If
			
			'get WSDL path
			
			element.SetAttribute("wsdl_path", .txtWSDL.Text)
			
			'get COWS application server
			element.SetAttribute("cows_app_server_name", .txtCOWSAppServerName.Text)
			
			'get Message
			
			element.SetAttribute("UpdateBatchMessage", .txtMessage.Text)
			' CheckState is stored as its integer value: 0 unchecked, 1 checked, 2 indeterminate.
			element.SetAttribute("UpdateBatchPrompt", CInt(.ChkPromptForMessage.CheckState))
			element.SetAttribute("ChangeStateName", .txtStateName.Text)
			element.SetAttribute("UserGroup", .txtGroupName.Text)
			
            'Get Validations
			
			For idx = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    If Len(.Rows(idx).Cells(3).Value) > 0 Then
                        element.SetAttribute("regexpr_" & .Rows(idx).Cells(4).Value, .Rows(idx).Cells(3).Value)
                    End If
                    If Len(.Rows(idx).Cells(2).Value) > 0 Then
                        element.SetAttribute("message_" & .Rows(idx).Cells(4).Value, .Rows(idx).Cells(2).Value)
                    End If
                End With
			Next idx

			'Get Form Property / Temp Structure Field List

			numfields = 0

			With DataGridView2

                Dim rowCount As Integer = .Rows.Count

                If rowCount > 0 Then

                    For idx = 0 To rowCount - 1
                        ' A row counts when its column-0 check is true and column 2 is not empty.
                        ' Counted rows are numbered from 1 with no gaps. For example, if rows 0
                        ' and 2 qualify, they become Form_Property1/Temp_Strucs_Field1 and
                        ' Form_Property2/Temp_Strucs_Field2.
                        If (.Rows(idx).Cells(0).FormattedValue And .Rows(idx).Cells(2).Value <> "") Then
                            numfields = numfields + 1
                            element.SetAttribute("Form_Property" & numfields, .Rows(idx).Cells(1).Value)
                            element.SetAttribute("Temp_Strucs_Field" & numfields, .Rows(idx).Cells(2).Value)
                        End If
                    Next idx

                End If

			End With
			
			' Records how many numbered pairs were written, from 1 up to this value. It is 0 when
			' no row qualified.
			element.SetAttribute("Max_Form_Properties", numfields)
			
			' Reset so the batch-update pairs are numbered from 1 on their own, independent of the
			' form-property pairs.
			numfields = 0

			With DataGridView3

                Dim rowCount As Integer
                rowCount = .Rows.Count

                If rowCount > 0 Then
                    For idx = 0 To rowCount - 1
                        ' Same selection and numbering rule as DataGridView2, written under the
                        ' batch-update attribute names.
                        If (.Rows(idx).Cells(0).FormattedValue And .Rows(idx).Cells(2).Value <> "") Then
                            numfields = numfields + 1
                            element.SetAttribute("BatchUpdate_Form_Property" & numfields, .Rows(idx).Cells(1).Value)
                            element.SetAttribute("Batch_Field" & numfields, .Rows(idx).Cells(2).Value)
                        End If
                    Next idx

                End If

			End With
			
			element.SetAttribute("Max_BatchUpdate", numfields)

			' Replaces the stored element, which the ConfigXml getter then returns to the caller.
			Me.mConfigXml = element
			
		End With
		
	End Sub
	
End Class
