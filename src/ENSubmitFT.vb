Imports System.Globalization
Imports LanveTec.ENFramework
Imports LanveTec.ENFramework.Client
Imports LanveTec.ENStandard
Imports LanveTec.ENStandard.Chemistry
Imports LanveTec.ENStandard.Grid
Imports LanveTec.ENStandard.Text

''' <summary>
''' Form tool add-in that drives container creation, container update and barcode printing from the
''' selected section. On the client side it reads its settings from attributes of ConfigXmlElement,
''' validates and collects form values into "target=value&amp;&amp;" strings, wraps them with
''' ConstructXMLCommand and sends them through the connection's DoCommands. DoCommand is the
''' server-side handler for those same commands and answers with a STATUS element whose text
''' MenuClicked inspects. Member fields carry the selected view, section and configuration between
''' host callbacks, so GetIsEnabled or LoadMenus must run before MenuClicked.
''' </summary>
Public Class ENSubmitFT
    Inherits XmlConfigAddin
    Implements LanveTec.ENFramework.Client.IENCommand
    Implements LanveTec.ENFramework.Client.IENCConfigurableAddin
    Implements LanveTec.ENFramework.Server.IENCommandHandler

    Private Const TabString As String = "   _#"
    ''' <summary>
    ''' Configuration of the selected section, captured by GetIsEnabled. DoValidation resolves field
    ''' names against it, so it must come from the same section as mSection.
    ''' </summary>
    Private mSectionType As ISectionConfiguration
    ''' <summary>
    ''' Section set view taken from the sender in GetIsEnabled and LoadMenus. Every reader of form
    ''' values goes through its SelectedSection, so it stays Nothing until one of those callbacks
    ''' has seen a selected section.
    ''' </summary>
    Private mSectionSetView As LanveTec.ENFramework.Client.ISectionSetView
    ''' <summary>
    ''' Result of the most recent pattern check in DoValidation. It is overwritten for each
    ''' validated row, so it only reflects the last row checked.
    ''' </summary>
    Private bREMatch As Boolean
    Private bSuccess As Boolean
    ''' <summary>
    ''' Web service address from the wsdl_path attribute, filled through the ByRef arguments of
    ''' GetConfigurationProperties. MenuClicked turns it into a Uri to learn the scheme, and it
    ''' travels to DoCommand, where it becomes the SOAP endpoint.
    ''' </summary>
    Private mWSDL As String
    ''' <summary>
    ''' Structure data sent in the strucdata element. GetStructureData fills it for
    ''' register_structure and the direct CreateContainer path clears it, so a value can linger into
    ''' later print_barcode or update_batch commands.
    ''' </summary>
    Private mStrucData As String
    Private mUsername As String
    Private mPassword As String
    ''' <summary>
    ''' Host name from the cows_app_server_name attribute. It is used both for browser pages opened
    ''' on the client and as the host of the server-side form post.
    ''' </summary>
    Private mHostName As String
    ''' <summary>
    ''' Mapped form values joined as "target=value" pieces separated by "&amp;&amp;", as built by
    ''' GetFieldValuesStringFromRegForm and then extended before sending.
    ''' </summary>
    Private mRegFieldValuesString As String
    ''' <summary>
    ''' Together with mRegMethod, holds the codes produced by GetRegType and GetRegMethod from the
    ''' configured names. Both are set by update_batch and register_structure, and print_barcode
    ''' reuses them unchanged.
    ''' </summary>
    Private mRegType As String
    Private mRegMethod As String
    ''' <summary>
    ''' Reg and batch numbers read from the form by GetRegBatchNumFromForm. UpdateBatch sends them,
    ''' and they keep their last values when the property list has no instances.
    ''' </summary>
    Private mRegNumber As String
    Private mBatchNumber As String
    ''' <summary>
    ''' Batch update pieces "BATCHES.column=value" separated by a single "&amp;", rebuilt from
    ''' scratch by BuildUpdateFieldString.
    ''' </summary>
    Private mUpdateFields As String
    Private mChangeStateName As String
    Private mSubID As String
    Private mStatus As String
    ''' <summary>
    ''' Selected section, captured in GetIsEnabled and refreshed at the start of update_batch and
    ''' register_structure. Several readers take cells from it while taking fields from
    ''' mSectionSetView.SelectedSection, so both must refer to the same section.
    ''' </summary>
    Private mSection As ISection
    ''' <summary>
    ''' Filled as a side effect of the XMLAttributes getter from the WebServiceAddress, Status,
    ''' IsReg, SubmissionID and TableName attributes. Each of these fields keeps its earlier value
    ''' when its attribute is absent.
    ''' </summary>
    Private mWebAddress As String
    Private mRegTable As String
    Private mStatusProp As String
    Private mIsRegSentProp As String
    Private mSubIDProp As String
    Private mIsRegSent As String

    ''' <summary>
    ''' Creates the add-in with no saved settings. The base class owns ConfigXmlElement.
    ''' </summary>
    Public Sub New(ByVal host As IAddinHost)
        MyBase.New(host)
    End Sub

    ''' <summary>
    ''' Creates the add-in from previously saved settings, which the base class keeps as
    ''' ConfigXmlElement.
    ''' </summary>
    Public Sub New(ByVal host As IAddinHost, ByVal initialData As System.Xml.XmlElement)
        MyBase.New(host, initialData)
    End Sub
    ''' <summary>
    ''' Exposes mSubID read-only. GetSubID returns the same value.
    ''' </summary>
    Friend ReadOnly Property SubID() As String
        Get
            Return mSubID
        End Get
    End Property
    Friend ReadOnly Property RegStatus() As String
        Get
            Return mStatus
        End Get
    End Property
    Friend ReadOnly Property IsRegSent() As String
        Get
            Return mIsRegSent
        End Get
    End Property
    ''' <summary>
    ''' Returns a clone of the configuration element. While walking its attributes it copies five
    ''' known attribute values into member fields, so reading this property changes state.
    ''' Attributes missing from the element leave the matching fields untouched.
    ''' </summary>
    Private ReadOnly Property XMLAttributes(ByVal Src As System.Xml.XmlDocument, Optional ByVal Depth As String = "") As System.Xml.XmlNode
        Get
            Dim attributeCount As Integer
            Dim x As Integer
            'Copy the content of the node
            Dim ConfigureXmlElement As System.Xml.XmlElement = CType(ConfigXmlElement.Clone, System.Xml.XmlElement)
            attributeCount = ConfigureXmlElement.Attributes.Count

            If attributeCount > 0 Then
                For x = 0 To attributeCount - 1
                    ConfigureXmlElement.SetAttribute(ConfigureXmlElement.Attributes.Item(x).Name, ConfigureXmlElement.Attributes.Item(x).Value)
                    ' Attribute names are matched exactly and case-sensitively, so an attribute
                    ' spelled "tablename" would not set mRegTable.
                    If ConfigureXmlElement.Attributes.Item(x).Name = "WebServiceAddress" Then
                        mWebAddress = ConfigureXmlElement.Attributes.Item(x).Value
                    ElseIf ConfigureXmlElement.Attributes.Item(x).Name = "Status" Then
                        mStatusProp = ConfigureXmlElement.Attributes.Item(x).Value
                    ElseIf ConfigureXmlElement.Attributes.Item(x).Name = "IsReg" Then
                        mIsRegSentProp = ConfigureXmlElement.Attributes.Item(x).Value
                    ElseIf ConfigureXmlElement.Attributes.Item(x).Name = "SubmissionID" Then
                        mSubIDProp = ConfigureXmlElement.Attributes.Item(x).Value
                    ElseIf ConfigureXmlElement.Attributes.Item(x).Name = "TableName" Then
                        mRegTable = ConfigureXmlElement.Attributes.Item(x).Value
                    End If
                Next x
            End If
            Return ConfigureXmlElement
        End Get
    End Property

    ''' <summary>
    ''' Opens the properties dialog on a clone of the settings. It returns True only when the user
    ''' confirmed and the resulting XML text differs from the stored one, which tells the caller
    ''' whether the settings changed. The Using block disposes the dialog on every return path.
    ''' </summary>
    Public Function Properties() As Boolean Implements IENCConfigurableAddin.Properties
        Using frmProp As New frmServiceRequestsProperties()

            With frmProp
                ' Passing a clone means that edits made in a cancelled dialog never reach
                ' ConfigXmlElement.
                .Initialize(Me.Connection, CType(ConfigXmlElement.Clone, System.Xml.XmlElement), Host.Container, mSectionSetView)
                .ShowDialog()
                If .OK Then
                    ' The comparison is on serialized text, so an edit that only reorders
                    ' attributes still counts as a change.
                    If ConfigXmlElement.OuterXml <> frmProp.ConfigXml.OuterXml Then
                        ConfigXmlElement = frmProp.ConfigXml
                        Return True
                    End If
                End If
            End With
            Return False

        End Using
    End Function

    ''' <summary>
    ''' Receives new settings from the base class. Identical XML is ignored; otherwise a clone is
    ''' stored, so later changes to contents do not alter this add-in's settings.
    ''' </summary>
    Protected Overrides Sub UpdateMembers(ByVal contents As System.Xml.XmlElement)
        If contents.OuterXml = ConfigXmlElement.OuterXml Then Return
        ConfigXmlElement = CType(contents.Clone, Xml.XmlElement)
    End Sub
    ''' <summary>
    ''' Element name under which this add-in's settings are stored by the base class.
    ''' </summary>
    Protected Overrides ReadOnly Property NodeName() As String
        Get
            Return "ENSubmitFT"
        End Get
    End Property
    ''' <summary>
    ''' Reports the current VB Err object through the connection, under the given title.
    ''' </summary>
    Private Sub ShowError(Optional ByVal ErrTitle As String = "Form Tool Error")
        ErrorUtil.ErrorMsgBox(Err, ErrTitle, Me.Connection)
    End Sub
    ''' <summary>
    ''' Same value as the SubID property.
    ''' </summary>
    Friend Function GetSubID() As String
        Return mSubID
    End Function
    ''' <summary>
    ''' Searches the attribute values on the root of xmlDoc for one that contains mSectionFieldName
    ''' (ignoring case) and whose text after the first "__" equals RegFormField. It returns that
    ''' attribute's name with every "__" turned into ":", or "" when nothing matches. Example: value
    ''' "reg__mw", section name "reg" and RegFormField "MW" give InStr = 4 and Right(st, 7 - 4 - 1)
    ''' = "mw", which matches, so an attribute named "a__b" returns "a:b".
    ''' </summary>
    Private Function GetXMLFieldName(ByVal xmlDoc As Xml.XmlDocument, ByVal RegFormField As String, ByVal mSectionFieldName As String) As String
        Dim x As Integer
        Dim mXMLRegFormField As String = ""
        Dim attributeCount As Integer = xmlDoc.DocumentElement.Attributes.Count
        For x = 0 To attributeCount - 1
            Dim attribute As Xml.XmlAttribute = xmlDoc.DocumentElement.Attributes.Item(x)
            ' Values are lowered once here, and empty values are skipped before any search.
            Dim st As String = LCase(NonNull.NonNullString(attribute.Value))
            If (st <> "") Then
                If InStr(LCase(st), LCase(mSectionFieldName)) > 0 Then
                    'now get the value after the "_"
                    If LCase(RegFormField) = LCase(Right(st, Len(st) - InStr(st, "__") - 1)) Then
                        mXMLRegFormField = Replace(NonNull.NonNullString(attribute.Name), "__", ":", 1, -1)
                        Exit For
                    End If
                End If
            End If
        Next x
        Return mXMLRegFormField
    End Function
    ''' <summary>
    ''' Writes fieldValue into the fieldName column of the first row of the table bound to
    ''' sectionFieldName. When errorField is given, it also writes errorStr into that column in the
    ''' same row. Nothing happens when the section has no field by that name. The table must already
    ''' have at least one row, since row 0 is read directly.
    ''' </summary>
    Private Sub UpdateField(ByVal sectionFieldName As String, ByVal fieldName As String, ByVal fieldValue As String, Optional ByVal errorField As String = "", Optional ByVal errorStr As String = "")
        Dim field As IField = Nothing

        With mSection.SectionConfiguration
            If .Fields.TryGet(sectionFieldName, field) Then
                ' The section cell's Tag carries the table's live cell object, so the writes below
                ' go straight into the form.
                Dim tableCell As TableSectionCell = CType(mSection.SectionCells(field).Tag, TableSectionCell)
                Dim tableProperty As TableProperty = Nothing
                tableCell.TableProperties.TryGet(fieldName, tableProperty)

                Dim tableRow As TableRow = tableCell.TableRows(0)
                Dim tableCel As TableCell = tableRow.TableCells(tableProperty)
                tableCel.SetCellValue(fieldValue)

                ' An empty errorField skips the second write, so errorStr on its own never has any
                ' effect.
                If errorField <> "" Then
                    tableCell.TableProperties.TryGet(errorField, tableProperty)
                    tableRow = tableCell.TableRows(0)
                    tableCel = tableRow.TableCells(tableProperty)
                    tableCel.SetCellValue(errorStr)
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Finds the property named propName in the property list bound to fieldName, shows it in blue,
    ''' sets its value and signals the colour change. Only the first property with that exact name
    ''' is touched, and nothing happens when the field is absent. MenuClicked uses this to write
    ''' returned batch numbers and compound IDs back into the form.
    ''' </summary>
    Private Sub UpdatePropListWithResults(ByVal fieldName As String, ByVal propName As String, ByVal propValue As String)
        Dim field As IField = Nothing

        With mSection.SectionConfiguration
            If .Fields.TryGet(fieldName, field) Then
                Dim propertyListCell As PropertyListCell = CType(mSection.SectionCells(field).Tag, PropertyListCell)
                For Each property1 As PropertyInstance In propertyListCell.PropertyInstances
                    If property1.Name = propName Then
                        ' ForeColor takes an OLE colour number, hence the conversion from the
                        ' managed Color.
                        property1.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
                        property1.SetCellValue(propValue)
                        property1.OnColorsChanged()
                        Exit For
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turns a registration reply into a result for the method code from GetRegMethod. The result
    ''' is "WARN" for known duplicate texts, the reply itself when it is shorter than 12 characters,
    ''' an extracted ID for known prefixes, or an exception otherwise. An empty method code, which
    ''' GetRegMethod returns for AddCompound and for unknown names, reaches the final throw.
    ''' </summary>
    Private Function ParseResultsString(ByVal regmethod As String, ByVal str As String, Optional ByVal GetTempID As Boolean = False) As Object

        '================================================================
        'Updates the string resulting from reg to display
        ' in the configured registration field
        ' updates the registration flag to modify or set a new registration
        ' as well as the registration form proplist that designates the Registration
        ' Number and batch Number to be updated in the db table
        '================================================================
        Dim parts() As String
        Dim textstr As String
        ' In every branch the prefix tests come before the length test, so a known prefix is
        ' recognised whatever the reply's length.
        If regmethod = "UNIQUE_DEL_TEMP2" Then 'Unique Delete Temp Method
            If Left(str, 21) = "Duplicate Compound:  " Then
                Return "WARN"
            ElseIf Len(str) < 12 Then
                Return str

            Else
                Throw New InvalidOperationException("str_renamed is an invalid length for regmethod 'UNIQUE_DEL_TEMP2'")
            End If
        ElseIf regmethod = "UNIQUE" Then 'AddCompound method
            If Left(str, 56) = "unrecognized duplicate action in post - process aborted" Then
                Return "WARN"
            ElseIf Left(str, 29) = "Multiple Duplicates: temp_id=" Then
                ' Example: "Multiple Duplicates: temp_id=42dup reg_id:7" leaves "42dup reg_id:7",
                ' which splits into "42" and "7" and returns "TEMP_ID=42". Any other number of
                ' parts throws.
                textstr = Replace(str, "Multiple Duplicates: temp_id=", "", 1, -1)
                parts = Split(textstr, "dup reg_id:")
                If UBound(parts) = 1 Then
                    Return "TEMP_ID=" & parts(0)
                Else
                    Throw New InvalidOperationException("Unrecognized response")
                End If
            ElseIf Len(str) < 12 Then
                Return str
            Else
                Throw New InvalidOperationException("str_renamed is an invalid length for regmethod 'UNIQUE'")
            End If
        ElseIf regmethod = "OVERRIDE" Then
            If Left(str, 14) = "New Compound: " Then
                Return Replace(str, "New Compound: ", "", 1, -1)
            ElseIf Len(str) < 12 Then
                Return str
            Else
                Throw New InvalidOperationException("str_renamed is an invalid length for regmethod 'override'")
            End If
        ElseIf regmethod = "NEW_BATCH" Then 'AddBatch Method

            ' Example: "New Batch for: R1: Batch -3" becomes "R1: Batch -3", which splits into
            ' "R1" and "3" and returns "R1||||3", joining the number and the batch with four
            ' pipes.
            If Left(str, 15) = "New Batch for: " Then
                str = Replace(str, "New Batch for: ", "", 1, -1)
                parts = Split(str, ": Batch -")
                If UBound(parts) = 1 Then
                    Return parts(0) & "||||" & parts(1)
                Else
                    Throw New InvalidOperationException("unrecognized response")
                End If
            ElseIf Len(str) < 12 Then
                Return str
            Else
                Throw New InvalidOperationException("str_renamed is an invalid length for regmethod 'NEW_BATCH'")
            End If
        ElseIf regmethod = "USER_INPUT" Then 'Prompt Method
            ' Example: "Duplicate- temp_id=5-Reg Number:9" returns "5" when GetTempID is True and
            ' "PROMPT" otherwise. Without the "-Reg Number:" marker, the whole remainder is
            ' returned.
            If Left(str, 19) = "Duplicate- temp_id=" Then
                If GetTempID Then
                    textstr = Replace(str, "Duplicate- temp_id=", "", 1, -1)
                    parts = Split(textstr, "-Reg Number:")
                    Return parts(0)
                Else : Return "PROMPT"
                End If
            ElseIf Len(str) < 12 Then
                Return str
            Else
                Throw New InvalidOperationException("str_renamed is an invalid length for regmethod 'USER_INPUT'")
            End If
        Else
            Throw New InvalidOperationException("Unrecognized registration Method")
        End If

    End Function

    ''' <summary>
    ''' Reports which menu items the settings allow: secondItem when Batch_Field1 is non-empty and
    ''' firstItem when Temp_Strucs_Field1 is non-empty. All three flags are reset first, so
    ''' thirdItem always comes back False.
    ''' </summary>
    Private Sub SetupMenus(ByRef firstItem As Boolean, ByRef secondItem As Boolean, ByRef thirdItem As Boolean)
        Dim Batch_Field1, Temp_Strucs_Field1 As String
        firstItem = False
        secondItem = False
        thirdItem = False
        With Me.ConfigXmlElement
            Batch_Field1 = NonNull.NonNullString(.GetAttribute("Batch_Field1"))
            Temp_Strucs_Field1 = NonNull.NonNullString(.GetAttribute("Temp_Strucs_Field1"))
            If Len(Batch_Field1) > 0 Then secondItem = True
            If Len(Temp_Strucs_Field1) > 0 Then firstItem = True
        End With
    End Sub
    '*****************************************************************************
    Private Function GetConfigurationProperties( _
                                ByRef RegType As String, _
                                ByRef regmethod As String, _
                                ByRef RegFormPropList As String, _
                                ByRef TempidPropName As String, _
                                ByRef RegNumberPropName As String, _
                                ByRef BatchNumberPropName As String, _
                                ByRef credentialsOpt As String, _
                                ByRef username As String, _
                                ByRef password As String, _
                                ByRef wsdl As String, _
                                ByRef hostName As String, _
                                ByRef UpdateBatchMessage As String, _
                                ByRef UpdateBatchPrompt As String, _
                                ByRef ChangeStateName As String, _
                                ByRef GroupName As String) As Object
        '*****************************************************************************
        With Me.ConfigXmlElement

            ' Copies each setting attribute into its ByRef output. A missing attribute yields ""
            ' through NonNullString, and the function always returns True, whatever it finds.
            RegType = NonNull.NonNullString(.GetAttribute("reg_type"))
            regmethod = NonNull.NonNullString(.GetAttribute("reg_method"))
            RegFormPropList = NonNull.NonNullString(.GetAttribute("reg_form_proplist"))
            TempidPropName = NonNull.NonNullString(.GetAttribute("reg_form_proplist_tempid_prop"))
            RegNumberPropName = NonNull.NonNullString(.GetAttribute("reg_form_proplist_regnumber_prop"))
            BatchNumberPropName = NonNull.NonNullString(.GetAttribute("reg_form_proplist_batchnumber_prop"))
            ' A credentials_opt value of "ELNCredentials" makes ConstructXMLCommand add the
            ' session tag, which switches DoCommand to the single-sign-on service calls.
            credentialsOpt = NonNull.NonNullString(.GetAttribute("credentials_opt"))
            wsdl = NonNull.NonNullString(.GetAttribute("wsdl_path"))
            username = NonNull.NonNullString(.GetAttribute("username"))
            password = NonNull.NonNullString(.GetAttribute("password"))
            ' Attribute and output names differ here: wsdl_path feeds wsdl and
            ' cows_app_server_name feeds hostName.
            hostName = NonNull.NonNullString(.GetAttribute("cows_app_server_name"))
            UpdateBatchMessage = NonNull.NonNullString(.GetAttribute("UpdateBatchMessage"))
            UpdateBatchPrompt = NonNull.NonNullString(.GetAttribute("UpdateBatchPrompt"))
            ChangeStateName = NonNull.NonNullString(.GetAttribute("ChangeStateName"))
            GroupName = NonNull.NonNullString(.GetAttribute("groupName"))
        End With
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds mCmpdCols from the regexpr_ and message_ attributes, in attribute order. In each
    ''' row, slot (0,0) holds the pattern, (1,0) the message and (1,1) the "Field.Property" target
    ''' decoded by ConvertSanctionedNameToFieldProperty. A pattern followed directly by its message
    ''' shares one row, since only a message or an unpaired pattern moves to the next row. Example:
    ''' regexpr_P__Period__MW="^\d+$" followed by message_P__Period__MW="MW must be numeric" fills
    ''' row 0 with that pattern, that message and target "P.MW".
    ''' </summary>
    Private Sub GetValidationConfigProperties()
        Dim attributeCount As Integer
        Dim Max_Form_Properties As Long
        Dim propname As String
        Dim x As Integer, Rowx As Integer
        With Me.ConfigXmlElement
            attributeCount = .Attributes.Count
            If attributeCount > 0 Then
                Rowx = 0
                ' Val yields 0 for a missing or non-numeric attribute, which selects
                ' kMaxFormProperties (65). The value is an upper bound, so the array gets that
                ' many rows plus one, and more pairs than that raise an index error.
                Max_Form_Properties = IIf(Val(NonNull.NonNullString(.GetAttribute("Max_Form_Properties"))) = 0, ENSubmitFT.kMaxFormProperties, Val(NonNull.NonNullString(.GetAttribute("Max_Form_Properties"))))
                ' ReDim without Preserve discards every row from an earlier call, so validation
                ' reflects the current settings only.
                ReDim mCmpdCols(Max_Form_Properties, 1, 1)
                For x = 0 To .Attributes.Count - 1
                    If Left(NonNull.NonNullString(.Attributes.Item(x).Name), 8) = "regexpr_" Then

                        mCmpdCols(Rowx, 0, 0) = .Attributes.Item(x).Value
                        ' A regexpr_ attribute in last place gets no target, so DoValidation skips
                        ' its row.
                        If x < .Attributes.Count - 1 Then
                            If Left(NonNull.NonNullString(.Attributes.Item(x + 1).Name), 8) = "message_" Then
                                '  nothing
                            Else
                                ' This means that there are 2 regexpr and 1 message attribute
                                ' The first regexpr and message are validated against the first comp col
                                ' while the second is validated against the second comp col.
                                ' if more than one regexpr exists before the message then  
                                ' the first one will be ANDed against the second one.
                                propname = Replace(.Attributes.Item(x).Name, "message_", "")
                                mCmpdCols(Rowx, 1, 1) = propname
                                Rowx = Rowx + 1
                            End If
                        End If
                    ElseIf Left(NonNull.NonNullString(.Attributes.Item(x).Name), 8) = "message_" Then
                        mCmpdCols(Rowx, 1, 0) = .Attributes.Item(x).Value
                        propname = Replace(.Attributes.Item(x).Name, "message_", "")
                        propname = ConvertSanctionedNameToFieldProperty(propname)
                        mCmpdCols(Rowx, 1, 1) = propname
                        Rowx = Rowx + 1
                    End If
                Next x

            End If
        End With
    End Sub
    ''' <summary>
    ''' Validation rules, one per row, filled by GetValidationConfigProperties and read by
    ''' DoValidation. The dimensions are the row, then 0 or 1, then 0 or 1, and only three of the
    ''' four slots are used.
    ''' </summary>
    Dim mCmpdCols(kMaxFormProperties, 1, 1) As String
    ''' <summary>
    ''' Registration mappings. In each row, (row,0,0) is the form source, either "Field.Property" or
    ''' a bare field name; (row,1,1) is the target column; and (row,1,0) is the value that
    ''' AddRegValuesToRegMappings reads from the form.
    ''' </summary>
    Dim mRegMappings(kMaxFormProperties, 1, 1) As String
    ''' <summary>
    ''' Batch update mappings in the same layout, filled by GetBatchMappingConfigProperties and
    ''' AddBatchValuesToBatchMappings and read by BuildUpdateFieldString.
    ''' </summary>
    Dim mBatchMappings(kMaxFormProperties, 1, 1) As String
    ''' <summary>
    ''' Default upper row bound, used when the Max_Form_Properties or Max_BatchUpdate attribute is
    ''' missing or zero.
    ''' </summary>
    Public Const kMaxFormProperties As Long = 65
    ''' <summary>
    ''' Rebuilds mRegMappings by pairing each Form_Property attribute (the source) with the next
    ''' Temp_Strucs_Field attribute (the target), in attribute order. Only a target moves to the
    ''' next row, so two sources in a row leave just the second. Example:
    ''' Form_Property1="Props.Amount" followed by Temp_Strucs_Field1="inv_containers.qty_initial"
    ''' fills row 0.
    ''' </summary>
    Private Sub GetRegMappingConfigProperties()
        Dim attributeCount As Integer
        Dim Max_Form_Properties As Long
        Dim x As Integer, Rowx As Integer
        With Me.ConfigXmlElement
            attributeCount = .Attributes.Count
            If attributeCount > 0 Then
                Rowx = 0
                Max_Form_Properties = IIf(Val(NonNull.NonNullString(.GetAttribute("Max_Form_Properties"))) = 0, ENSubmitFT.kMaxFormProperties, Val(NonNull.NonNullString(.GetAttribute("Max_Form_Properties"))))
                ReDim mRegMappings(Max_Form_Properties, 1, 1)
                For x = 0 To .Attributes.Count - 1
                    If Left(NonNull.NonNullString(.Attributes.Item(x).Name), 13) = "Form_Property" Then
                        mRegMappings(Rowx, 0, 0) = .Attributes.Item(x).Value
                    ElseIf Left(NonNull.NonNullString(.Attributes.Item(x).Name), 17) = "Temp_Strucs_Field" Then
                        mRegMappings(Rowx, 1, 1) = .Attributes.Item(x).Value
                        Rowx = Rowx + 1
                    End If
                Next x
            End If
        End With
    End Sub
    ''' <summary>
    ''' Uses the same pairing as GetRegMappingConfigProperties, but for BatchUpdate_Form_Property
    ''' sources and Batch_Field targets, and sizes the array by Max_BatchUpdate.
    ''' </summary>
    Private Sub GetBatchMappingConfigProperties()
        Dim attributeCount As Integer
        Dim Max_Form_Properties As Long
        Dim x As Integer, Rowx As Integer, n As Integer
        With Me.ConfigXmlElement
            attributeCount = .Attributes.Count
            If attributeCount > 0 Then
                Rowx = 0
                Max_Form_Properties = IIf(Val(NonNull.NonNullString(.GetAttribute("Max_BatchUpdate"))) = 0, ENSubmitFT.kMaxFormProperties, Val(NonNull.NonNullString(.GetAttribute("Max_BatchUpdate"))))
                ReDim mBatchMappings(Max_Form_Properties, 1, 1)
                ' Every slot is set to "" first, so rows without settings read as empty strings
                ' rather than Nothing.
                For n = 0 To Max_Form_Properties
                    mBatchMappings(n, 1, 1) = ""
                    mBatchMappings(n, 0, 0) = ""
                    mBatchMappings(n, 1, 0) = ""
                    mBatchMappings(n, 0, 1) = ""
                Next
                For x = 0 To .Attributes.Count - 1
                    If Left(NonNull.NonNullString(.Attributes.Item(x).Name), 25) = "BatchUpdate_Form_Property" Then
                        mBatchMappings(Rowx, 0, 0) = .Attributes.Item(x).Value
                    ElseIf Left(NonNull.NonNullString(.Attributes.Item(x).Name), 11) = "Batch_Field" Then
                        mBatchMappings(Rowx, 1, 1) = .Attributes.Item(x).Value
                        Rowx = Rowx + 1
                    End If
                Next x
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the current form value for each registration mapping into slot (x,1,0).
    ''' "Field.Property" sources come from a property list or from the single row of a table, and
    ''' bare names come from a styled text field. The loop stops one row short of the upper bound,
    ''' so the last row is never filled. Sources naming absent fields or columns leave their slot
    ''' unchanged.
    ''' </summary>
    Private Sub AddRegValuesToRegMappings()
        Dim propertyListCell As PropertyListCell
        Dim tableProperty As TableProperty
        Dim propertyInstances As PropertyInstances
        Dim mField As IField = Nothing
        Dim tableCell As TableSectionCell
        Dim tableRow As TableRow
        Dim tableCel As TableCell
        Dim x As Integer
        Dim strary() As String
        Dim styledText As StyledText
        ' UBound on a multi-dimensional array without a rank argument gives the row bound.
        For x = 0 To UBound(mRegMappings) - 1

            strary = Split(mRegMappings(x, 0, 0), ".")

            If Len(mRegMappings(x, 0, 0)) > 0 Then
                ' A source with a period addresses a property or a column; a source without one
                ' names a whole field.
                If UBound(strary) <> 0 Then
                    If mSectionSetView.SelectedSection.SectionConfiguration.Fields.TryGet(strary(0), mField) Then
                        If TypeOf mField.Tag Is PropertyListField Then
                            propertyListCell = CType(mSection.SectionCells(mField).Tag, PropertyListCell)
                            propertyInstances = propertyListCell.PropertyInstances
                            If Not propertyInstances Is Nothing Then mRegMappings(x, 1, 0) = propertyInstances.Item(strary(1)).Value

                        ElseIf TypeOf mField.Tag Is TableField Then
                            tableCell = CType(mSectionSetView.SelectedSection.SectionCells(mField).Tag, TableSectionCell)
                            tableProperty = tableCell.TableProperties(New LanveTec.ENFramework.Key(strary(1)))
                            If Not tableProperty Is Nothing Then
                                ' Only single-row tables supply a value. With zero or several
                                ' rows, the slot keeps what it had.
                                If tableCell.Rows.Count = 1 Then

                                    tableRow = tableCell.TableRows(0)
                                    tableCel = tableRow.TableCells(tableProperty)
                                    mRegMappings(x, 1, 0) = tableCel.Value
                                End If
                            End If

                        End If
                    End If
                Else
                    ' A bare field name is taken as styled text, and the cast throws if the
                    ' field's cell holds some other type.
                    If mSectionSetView.SelectedSection.SectionConfiguration.Fields.TryGet(mRegMappings(x, 0, 0), mField) Then
                        styledText = CType(mSectionSetView.SelectedSection.SectionCells(mField).Tag, StyledText)
                        mRegMappings(x, 1, 0) = styledText.Text
                    End If

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads current form values into slot (x,1,0) of mBatchMappings, as AddRegValuesToRegMappings
    ''' does for registration mappings, with two differences. Bare field names are read only when
    ''' the field is a styled text field, and the property list is used without a check for missing
    ''' instances.
    ''' </summary>
    Private Sub AddBatchValuesToBatchMappings()
        Dim propertyListCell As PropertyListCell
        Dim tableProperty As TableProperty
        Dim propertyInstances As PropertyInstances
        Dim mField As IField = Nothing
        Dim tableCell As TableSectionCell
        Dim tableRow As TableRow
        Dim tableCel As TableCell
        Dim x As Integer
        Dim strary() As String
        Dim styledText As StyledText
        For x = 0 To UBound(mBatchMappings) - 1

            strary = Split(mBatchMappings(x, 0, 0), ".")

            ' Empty sources also go to the Else branch and are looked up there as field names.
            If Len(mBatchMappings(x, 0, 0)) > 0 AndAlso UBound(strary) <> 0 Then
                If mSectionSetView.SelectedSection.SectionConfiguration.Fields.TryGet(strary(0), mField) Then
                    If TypeOf mField.Tag Is PropertyListField Then
                        propertyListCell = CType(mSectionSetView.SelectedSection.SectionCells(mField).Tag, PropertyListCell)
                        propertyInstances = propertyListCell.PropertyInstances
                        mBatchMappings(x, 1, 0) = propertyInstances.Item(strary(1)).Value
                    ElseIf TypeOf mField.Tag Is TableField Then
                        tableCell = CType(mSectionSetView.SelectedSection.SectionCells(mField).Tag, TableSectionCell)
                        tableProperty = tableCell.TableProperties(New LanveTec.ENFramework.Key(strary(1)))
                        If Not tableProperty Is Nothing Then
                            If tableCell.Rows.Count = 1 Then
                                tableRow = tableCell.TableRows(0)
                                tableCel = tableRow.TableCells(tableProperty)
                                mBatchMappings(x, 1, 0) = tableCel.Value
                            End If
                        End If

                    End If
                End If
            Else
                If mSectionSetView.SelectedSection.SectionConfiguration.Fields.TryGet(mBatchMappings(x, 0, 0), mField) Then
                    If TypeOf mField.Tag Is StyledTextField Then
                        styledText = CType(mSectionSetView.SelectedSection.SectionCells(mField).Tag, StyledText)
                        mBatchMappings(x, 1, 0) = styledText.Text
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Joins every batch mapping row that has a target into "BATCHES.column=value" pieces separated
    ''' by a single "&amp;", then drops the final "&amp;". Example: rows NOTEBOOK="p1" and
    ''' AMOUNT="5" give "BATCHES.NOTEBOOK=p1&amp;BATCHES.AMOUNT=5". At least one row must have a
    ''' target; otherwise the string is empty, Left receives -1 and an ArgumentException is raised.
    ''' </summary>
    Private Sub BuildUpdateFieldString()
        Dim x As Integer
        mUpdateFields = ""
        ' Like the value readers, this loop stops one row short of the upper bound.
        For x = 0 To UBound(mBatchMappings) - 1
            If Len(mBatchMappings(x, 1, 1)) <> 0 Then
                mUpdateFields = mUpdateFields & "BATCHES." & mBatchMappings(x, 1, 1) & "=" & mBatchMappings(x, 1, 0) & "&"
            End If
        Next
        mUpdateFields = Left(mUpdateFields, Len(mUpdateFields) - 1)
    End Sub
    ''' <summary>
    ''' Reads the reg number and batch number properties from the property list field
    ''' RegFormPropList into mRegNumber and mBatchNumber. It returns True only when both are
    ''' non-empty. A missing field returns False and leaves both members unchanged.
    ''' </summary>
    Private Function GetRegBatchNumFromForm(ByRef RegFormPropList As String, ByRef RegNumberPropName As String, ByRef BatchNumberPropName As Object) As Boolean
        Dim propertyListCell As PropertyListCell
        Dim propertyInstances As PropertyInstances
        Dim mOn As Boolean
        Dim mField As IField = Nothing
        If mSectionSetView.SelectedSection.SectionConfiguration.Fields.TryGet(RegFormPropList, mField) Then

            propertyListCell = CType(mSectionSetView.SelectedSection.SectionCells(mField).Tag, PropertyListCell)
            propertyInstances = propertyListCell.PropertyInstances
            If Not propertyInstances Is Nothing Then
                mRegNumber = propertyInstances.Item(RegNumberPropName).Value
                mBatchNumber = propertyInstances.Item(BatchNumberPropName).Value
            End If

            ' Len returns 0 for Nothing, so an unset member simply fails this test.
            If Len(mRegNumber) > 0 And Len(mBatchNumber) > 0 Then mOn = True
            Return mOn
        Else
            Return False
        End If
    End Function
    '==========================================================================
    ' mStrucData = "CDXML string with formatting information"
    ' mRegFieldValues String
    ' =========================================================================
    Private Function BuildRegDBFieldStringForWebServPost(ByVal section As ISection, ByVal sectionType As ISectionConfiguration, ByVal TempidPropName As String, ByVal RegNumberPropName As String, ByVal BatchNumberPropName As String) As String
        Dim msDBFieldStr As String = ""

        ' When either argument is Nothing, the function returns "" without reading anything.
        If Not section Is Nothing And Not sectionType Is Nothing Then


            For Each mfield As IField In sectionType.Fields

                If TypeOf mfield.Tag Is ChemicalStructureField Then
                ElseIf TypeOf mfield.Tag Is StyledTextField Then
                    Dim styledText As StyledText = CType(section.SectionCells(mfield).Tag, StyledText)
                    msDBFieldStr = msDBFieldStr & mfield.Name & "=" & styledText.Text & "&"
                ElseIf TypeOf mfield.Tag Is PropertyListField Then
                    For Each userProp As PropertyInstance In CType(section.SectionCells(mfield), PropertyInstances)
                        If userProp.Name <> TempidPropName And userProp.Name <> RegNumberPropName And userProp.Name <> BatchNumberPropName Then
                            msDBFieldStr = msDBFieldStr & userProp.Name & "=" & userProp.Value & "&&"
                        End If
                    Next
                ElseIf TypeOf mfield.Tag Is TableField Then

                End If
            Next

            msDBFieldStr = Left(msDBFieldStr, Len(msDBFieldStr) - 2)

            Return msDBFieldStr
        End If
        Return ""
    End Function
    '*****************************************************************************
    Private Function DoValidation(ByVal section As ISection, ByVal sectionType As ISectionType, ByVal sectionSetView As LanveTec.ENFramework.Client.ISectionSetView) As String
        '**************************************************************************************************************
        Dim msErrorString As String = ""

        Dim propertyListCell As PropertyListCell
        Dim x As Integer
        Dim sectionCell As ISectionCell
        Dim propertyInstances As PropertyInstances
        Dim ary() As String
        Dim fieldName, propName, propValue As String

        For x = 0 To UBound(mCmpdCols)
            If mCmpdCols(x, 1, 1) <> "" Then
                ary = Split(mCmpdCols(x, 1, 1), ".")
                fieldName = ary(0)
                propName = ary(1)
                Dim mField As IField = Nothing

                ' AndAlso keeps the type test from running when the field is not found.
                If sectionType.Fields.TryGet(fieldName, mField) AndAlso TypeOf mField.Tag Is PropertyListField Then


                    sectionCell = section.SectionCells(mField)

                    If Not sectionCell Is Nothing Then
                        propertyListCell = CType(sectionCell.Tag, PropertyListCell)
                        propertyInstances = propertyListCell.PropertyInstances
                        propValue = propertyInstances.Item(propName).Value
                        ' An empty value passes only for a numeric property whose pattern matches
                        ' the empty string; an empty value in any other property fails its rule.
                        ' Example: for an empty numeric property, pattern "^\d*$" passes while
                        ' "^\d+$" fails.
                        If Len(propValue) > 0 Then
                            bREMatch = CheckForREMatchAndNull(propValue, mCmpdCols(x, 0, 0))
                        Else
                            If TypeOf propertyInstances.Item(propName).PropertyType Is LanveTec.ENStandard.Grid.NumericPropertyType Then
                                bREMatch = CheckForREMatchAndNull("", mCmpdCols(x, 0, 0))
                            Else
                                bREMatch = False
                            End If
                        End If
                        If Not bREMatch Then
                            msErrorString = msErrorString & mCmpdCols(x, 1, 0) & vbCr
                            bSuccess = False
                        End If

                    End If
                End If
            End If
        Next
        Return msErrorString
    End Function
    ''' <summary>
    ''' With a pattern, returns Regex.IsMatch, which matches anywhere in the text unless the pattern
    ''' is anchored with ^ and $. Without a pattern, any non-empty value passes except the exact
    ''' text "False". An invalid pattern throws inside the Try, the exception is dropped and False
    ''' is returned, so such a rule reports its message on every check.
    ''' </summary>
    Private Function CheckForREMatchAndNull(ByVal originalStr As String, ByVal regularExpression As String) As Boolean
        Dim match As Boolean = False
        Try
            If Len(regularExpression) > 0 Then
                Dim re As New System.Text.RegularExpressions.Regex(regularExpression)
                match = re.IsMatch(originalStr)
            Else : If Len(originalStr) > 0 Then
                    match = Not originalStr = "False"
                End If
            End If

        Catch ex As Exception

        End Try

        Return match
    End Function
    ''' <summary>
    ''' Decodes the __Name__ tokens used in attribute names back into punctuation, so that a
    ''' message_ attribute can name a property whose caption holds characters not allowed in XML
    ''' names. Tokens are matched case-sensitively and replaced one after another. Example:
    ''' "Props__Period__Purity__Percent__" becomes "Props.Purity%", which DoValidation then splits
    ''' at the period.
    ''' </summary>
    Private Function ConvertSanctionedNameToFieldProperty(ByVal sanctionedname As String) As String

        '**************************************************
        ' These tab characters used below are representations
        '   It is necessary to work with them converted to the
        '   tab characters and back many times in this portion of the code.

        sanctionedname = Replace(sanctionedname, "__Exclamation__", "!")          '   "   _!"
        sanctionedname = Replace(sanctionedname, "__At__", "@")                  '   "   _@"
        sanctionedname = Replace(sanctionedname, "__Pound__", "#")               '   "   _#"
        sanctionedname = Replace(sanctionedname, "__Dollar__", "$")              '   "   _$"
        sanctionedname = Replace(sanctionedname, "__Percent__", "%")             '   "   _%"
        sanctionedname = Replace(sanctionedname, "__Carrot__", "^")              '   "   _^"
        sanctionedname = Replace(sanctionedname, "__Ampersand__", "&")           '   "   _&"
        sanctionedname = Replace(sanctionedname, "__Star__", "*")                '   "   _*"
        sanctionedname = Replace(sanctionedname, "__LeftParen__", "(")           '   "   _("
        sanctionedname = Replace(sanctionedname, "__RightParen__", ")")          '   "   _)"
        sanctionedname = Replace(sanctionedname, "__Minus__", "-")               '   "   _-"
        sanctionedname = Replace(sanctionedname, "__Plus__", "+")                '   "   _+"
        sanctionedname = Replace(sanctionedname, "__Equal__", "=")               '   "   _="
        sanctionedname = Replace(sanctionedname, "__Pipe__", "" & Chr(124))       '   "   _" & chr(124)
        sanctionedname = Replace(sanctionedname, "__BarchSlash__", "\")          '   "   _\"
        sanctionedname = Replace(sanctionedname, "__Period__", ".")              '   "   _."
        sanctionedname = Replace(sanctionedname, "__Comma__", ",")               '   "   _,"
        sanctionedname = Replace(sanctionedname, "__ForwardSlash__", "/")        '   "   _/"
        sanctionedname = Replace(sanctionedname, "__QuestionMark__", "?")        '   "   _?"
        sanctionedname = Replace(sanctionedname, "__LessThan__", "<")            '   "   _<"
        sanctionedname = Replace(sanctionedname, "__GreaterThan__", ">")         '   "   _>"
        sanctionedname = Replace(sanctionedname, "__Colon__", ":")               '   "   _:"
        sanctionedname = Replace(sanctionedname, "__SemiColon__", ";")           '   "   _;"
        sanctionedname = Replace(sanctionedname, "__Space__", " ")
        ConvertSanctionedNameToFieldProperty = sanctionedname

        On Error GoTo 0
        Exit Function
        '**************************************************

    End Function
    '*****************************************************************************
    Public Function GetRegMethod(ByRef strRegMethod As String)
        '*****************************************************************************
        If strRegMethod = "AddCompound" Then 'register method
            Return ""
        ElseIf strRegMethod = "UniqueDeleteTemp" Then 'Unique Delete Temp Method
            Return "UNIQUE_DEL_TEMP2"
        ElseIf strRegMethod = "Unique" Then
            Return "UNIQUE"
        ElseIf strRegMethod = "Override" Then
            Return "OVERRIDE"
        ElseIf strRegMethod = "NewBatch" Then 'AddBatch Method
            Return "NEW_BATCH"
        ElseIf strRegMethod = "Prompt" Then 'Prompt Method
            Return "USER_INPUT"
        Else
            Return ""
        End If
    End Function
    '*****************************************************************************
    Public Function GetRegType(ByRef strRegType As String)
        '*****************************************************************************
        If strRegType = "RegTemp" Then 'Reg Temp
            Return "REG_TEMP"
        ElseIf strRegType = "RegPerm" Then 'Permanent Reg
            Return "REG_PERM"
        Else
            Return ""
        End If
    End Function
    '**********************************************************************************
    Public Function GetCmpdIDContIDBarcodeStringFromINVForm(ByRef section As ISection, ByRef TempidPropName As String, ByRef RegNumberPropName As String, ByRef BatchNumberPropName As String)
        '*****************************************************************************

        Dim msDBFieldStr As String = ""
        Dim propertyInstance As PropertyInstance

        Dim tableSectionCell As TableSectionCell
        Dim tableSectionCellRow As TableRow
        Dim tableSectionCell1 As TableSectionCell
        Dim tableSectionCellRow1 As TableRow
        Dim tableProperty As TableProperty
        Dim tableCell As TableCell
        Dim mField As IField
        Dim sectionCell As ISectionCell
        Dim propertyListCell As PropertyListCell


        For Each mField In section.SectionConfiguration.Fields

            If TypeOf (mField.Tag) Is PropertyListField Then
                sectionCell = section.SectionCells(mField)
                propertyListCell = CType(sectionCell.Tag, PropertyListCell)

                For Each propertyInstance In propertyListCell.PropertyInstances

                    If Not propertyInstance Is Nothing Then
                        If Len(propertyInstance.Value) > 0 Then
                            ' The temp ID property passes this test but has no output branch, so
                            ' it adds nothing.
                            If propertyInstance.Name = RegNumberPropName Or propertyInstance.Name = BatchNumberPropName Or propertyInstance.Name = TempidPropName Then

                                If propertyInstance.Name = RegNumberPropName Then
                                    msDBFieldStr = msDBFieldStr & "inv_containers.compound_id_fk" & "=" & propertyInstance.Value & "&&"
                                End If

                                If propertyInstance.Name = BatchNumberPropName Then
                                    msDBFieldStr = msDBFieldStr & "inv_containers.barcode" & "=" & propertyInstance.Value.ToString.Trim & "&&"
                                End If
                            End If
                        End If
                    End If
                Next
            ElseIf TypeOf (mField.Tag) Is TableField Then
                If mField.Name = "Salt" Then
                    tableSectionCell = CType(section.SectionCells(mField).Tag, TableSectionCell)
                    If Not tableSectionCell Is Nothing Then
                        For Each tableProperty In tableSectionCell.TableProperties
                            ' The row count is tested for each column, so a table with zero or
                            ' several rows contributes nothing.
                            If tableSectionCell.Rows.Count = 1 Then
                                tableSectionCellRow = tableSectionCell.TableRows(0)
                                tableCell = tableSectionCellRow.TableCells(tableProperty)
                                If Len(tableCell.Value) > 0 Then
                                    ' Column names must match exactly, including case.
                                    If tableProperty.Name = "Salt_ID" Or tableProperty.Name = "Salt_Name" Or tableProperty.Name = "Salt_MW" Or tableProperty.Name = "Salt_Equivalents" Then
                                        msDBFieldStr = msDBFieldStr & tableProperty.Name & "=" & tableCell.Value & "&&"
                                    End If
                                End If
                            End If
                        Next
                    End If
                ElseIf mField.Name = "Solvate" Then
                    tableSectionCell1 = CType(section.SectionCells(mField).Tag, TableSectionCell)
                    If Not tableSectionCell1 Is Nothing Then
                        For Each tableProperty In tableSectionCell1.TableProperties
                            If tableSectionCell1.Rows.Count = 1 Then
                                tableSectionCellRow1 = tableSectionCell1.TableRows(0)
                                tableCell = tableSectionCellRow1.TableCells(tableProperty)
                                If Len(tableCell.Value) > 0 Then
                                    If tableProperty.Name = "solvate_ID" Or tableProperty.Name = "solvate_NAME" Or tableProperty.Name = "solvate_MW" Or tableProperty.Name = "solvate_EQUIVALENTS" Then
                                        msDBFieldStr = msDBFieldStr & tableProperty.Name & "=" & tableCell.Value & "&&"
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            ElseIf TypeOf (mField.Tag) Is StyledTextField Then

            End If
        Next
        If Right(msDBFieldStr, 2) = "&&" Then msDBFieldStr = Left(msDBFieldStr, Len(msDBFieldStr) - 2)

        Return msDBFieldStr
    End Function

    '*****************************************************************************
    Public Function GetFieldValuesStringFromRegForm(ByRef section As ISection, ByRef TempidPropName As String, ByRef RegNumberPropName As String, ByRef BatchNumberPropName As String)
        '*****************************************************************************

        Dim mRegFieldValues As String = String.Empty
        Dim propertyInstance As PropertyInstance

        Dim tableSectionCell As TableSectionCell
        Dim tableSectionCellRow As TableRow
        Dim tableSectionCell1 As TableSectionCell
        Dim tableSectionCellRow1 As TableRow
        Dim strary() As String
        Dim tableCell As TableCell
        Dim x As Integer
        Dim mField As IField
        Dim propertyListCell As PropertyListCell
        Dim value As String
        Dim dtvalue As BiasedDate
        Dim dtvalue1 As System.DateTime
        Dim numericValue As Double
        Dim numfmt As NumberFormatInfo
        Dim tableProperty, tableProperty1 As TableProperty
        Dim styledText As StyledText

        For Each mField In section.SectionConfiguration.Fields

            If TypeOf (mField.Tag) Is PropertyListField Then


                propertyListCell = CType(section.SectionCells(mField).Tag, PropertyListCell)
                For Each propertyInstance In propertyListCell.PropertyInstances
                    If Not propertyInstance.Value Is Nothing And Not String.IsNullOrEmpty(propertyInstance.Value) Then
                        If Not propertyInstance.Name = RegNumberPropName And Not propertyInstance.Name = TempidPropName Then
                            ' This loop and the styled-text loop run through the upper bound
                            ' itself, unlike AddRegValuesToRegMappings.
                            For x = 0 To UBound(mRegMappings)
                                If Len(mRegMappings(x, 0, 0)) > 0 Then
                                    strary = Split(mRegMappings(x, 0, 0), ".")
                                    If UBound(strary) = 1 Then
                                        If strary(0) = mField.Name Then
                                            If strary(1) = propertyInstance.Name Then
                                                value = String.Empty
                                                ' Dates are shifted from LocalDate by Bias minutes
                                                ' and written with the "u" pattern, yyyy-MM-dd
                                                ' HH:mm:ssZ.
                                                If TypeOf propertyInstance.PropertyType Is DateTimePropertyType Then
                                                    dtvalue = propertyInstance.DateValue
                                                    dtvalue1 = dtvalue.LocalDate.AddMinutes(dtvalue.Bias)
                                                    value = String.Format("{0:u}", dtvalue1)
                                                ElseIf TypeOf propertyInstance.PropertyType Is NumericPropertyType Then
                                                    Dim number As String = propertyInstance.Value.ToString()
                                                    ' Unit characters are trimmed from both ends before
                                                    ' parsing. A value that still fails to parse leaves
                                                    ' numericValue at 0, so "0" is sent, followed by any
                                                    ' unit.
                                                    Double.TryParse(number.Trim((propertyInstance.PropertyUnits & "").ToCharArray()), numericValue)
                                                    ' The en-US format with a group size of 0 drops
                                                    ' thousands separators, and integral values lose
                                                    ' their decimals. Example: "12 mg" with units "mg"
                                                    ' trims to "12 ", parses as 12 and gives "12 mg",
                                                    ' while 1234.5 gives "1234.50" under the two default
                                                    ' decimals of the "n" format.
                                                    numfmt = New CultureInfo("en-US", False).NumberFormat
                                                    numfmt.NumberGroupSizes = New Integer(0) {0}
                                                    If numericValue = CType(numericValue, Int32) Then
                                                        numfmt.NumberDecimalDigits = 0
                                                    End If
                                                    value = numericValue.ToString("n", numfmt)
                                                    If Not String.IsNullOrEmpty(propertyInstance.PropertyUnits) Then value &= " " & propertyInstance.PropertyUnits
                                                Else
                                                    value = propertyInstance.Value
                                                    ' Plain text has each "&" escaped as "\&", which the
                                                    ' right-to-left splitting in MenuClicked and
                                                    ' DoCommand keeps with its value. The substance
                                                    ' name, CAS and ACX_ID targets stay raw, because
                                                    ' those are the values DoCommand extracts and
                                                    ' URL-encodes for its form post.
                                                    If Not (mRegMappings(x, 1, 1).ToUpper.Equals("INV_CONTAINERS.SUBSTANCE_NAME") Or mRegMappings(x, 1, 1).ToUpper.Equals("INV_CONTAINERS.CAS") Or mRegMappings(x, 1, 1).ToUpper.Equals("INV_CONTAINERS.ACX_ID")) Then
                                                        value = value.Replace("&", "\&")
                                                    End If
                                                End If
                                                ' Trim removes outer spaces from every kind of value
                                                ' before it is joined.
                                                mRegFieldValues = mRegFieldValues & mRegMappings(x, 1, 1) & "=" & Trim(value) & "&&"
                                                Exit For
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next

            ElseIf TypeOf (mField.Tag) Is TableField Then
                If mField.Name = "Salt" Then
                    tableSectionCell = CType(section.SectionCells(mField).Tag, TableSectionCell)
                    If Not tableSectionCell Is Nothing Then
                        For Each tableProperty In tableSectionCell.TableProperties
                            If tableSectionCell.Rows.Count = 1 Then
                                tableSectionCellRow = tableSectionCell.TableRows(0)
                                tableCell = tableSectionCellRow.TableCells(tableProperty)
                                If Len(tableCell.Value) > 0 Then
                                    If tableProperty.Name = "Salt_ID" Or tableProperty.Name = "Salt_Name" Or tableProperty.Name = "Salt_MW" Or tableProperty.Name = "Salt_Equivalents" Then
                                        mRegFieldValues = mRegFieldValues & tableProperty.Name & "=" & tableCell.Value & "&&"
                                    End If
                                End If
                            End If
                        Next
                    End If
                ElseIf mField.Name = "Solvate" Then
                    tableSectionCell1 = CType(section.SectionCells(mField).Tag, TableSectionCell)
                    If Not tableSectionCell1 Is Nothing Then
                        For Each tableProperty1 In tableSectionCell1.TableProperties
                            If tableSectionCell1.Rows.Count = 1 Then
                                tableSectionCellRow1 = tableSectionCell1.TableRows(0)
                                tableCell = tableSectionCellRow1.TableCells(tableProperty1)
                                If Len(tableCell.Value) > 0 Then
                                    If tableProperty1.Name = "solvate_ID" Or tableProperty1.Name = "solvate_NAME" Or tableProperty1.Name = "solvate_MW" Or tableProperty1.Name = "solvate_EQUIVALENTS" Then
                                        mRegFieldValues = mRegFieldValues & tableProperty1.Name & "=" & tableCell.Value & "&&"
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            ElseIf TypeOf (mField.Tag) Is StyledTextField Then
                styledText = CType(section.SectionCells(mField).Tag, StyledText)
                ' Empty styled text is skipped, and its text goes in unescaped, unlike plain
                ' property text.
                If Not styledText Is Nothing AndAlso Not styledText.Text Is Nothing AndAlso styledText.Text.Length > 0 Then

                    For x = 0 To UBound(mRegMappings)
                        If Len(mRegMappings(x, 0, 0)) > 0 Then
                            If mRegMappings(x, 0, 0) = mField.Name Then
                                mRegFieldValues = mRegFieldValues & mRegMappings(x, 1, 1) & "=" & styledText.Text & "&&"
                                Exit For
                            End If
                        End If

                    Next
                End If
            End If

        Next

        If Right(mRegFieldValues, 2) = "&&" Then mRegFieldValues = Left(mRegFieldValues, Len(mRegFieldValues) - 2)

        Return mRegFieldValues
    End Function


    ''' <summary>
    ''' Finds the first structure field of the selected section and reads the structure from the
    ''' same-named cell of mSection. It converts the structure by loading the XML drawing into an
    ''' EditStructureForm and reading it back under the "chemical/x-cdx" key. It returns "" when
    ''' mSection lacks that field, and returns strucData unchanged when there is no structure field
    ''' or the cell is Nothing.
    ''' </summary>
    Public Function GetStructureData(ByVal strucData As String) As String

        For Each mField As IField In mSectionSetView.SelectedSection.SectionConfiguration.Fields
            If TypeOf mField.Tag Is ChemicalStructureField Then
                Dim pField As IField = Nothing
                If mSection.SectionConfiguration.Fields.TryGet(mField.Name, pField) Then
                    Dim cell As ISectionCell = mSection.SectionCells(pField)
                    If Not cell Is Nothing Then
                        Using editStructureForm As New LanveTec.ENStandard.Chemistry.EditStructureForm()
                            Dim CDXML As String = CType(cell.Tag, LanveTec.ENStandard.Chemistry.ChemicalStructure).Cdxml
                            editStructureForm.Drawing.Data("text/xml") = CDXML
                            editStructureForm.Drawing.DataEncoded = True
                            strucData = Convert.ToString(editStructureForm.Drawing.Data("chemical/x-cdx"))
                        End Using
                    End If
                Else
                    strucData = ""
                End If
                Exit For
            End If

        Next
        Return strucData


    End Function

    ''' <summary>
    ''' Compares the quantities mapped to INV_CONTAINERS.QTY_INITIAL (required) and
    ''' INV_CONTAINERS.QTY_MAX (available), and returns True when the required quantity does not
    ''' exceed the available one. mRegMappings must be loaded first. Values are parsed after
    ''' trimming spaces and unit characters. Both default to 0, so a form with neither value passes,
    ''' while a required quantity with no available quantity fails. Example: "5 mL" and "10 mL" give
    ''' 5 ≤ 10, which is True.
    ''' </summary>
    Public Function DoQuantityValidation(ByVal section As ISection) As Boolean
        'Verify if the quantity requested is within the quantity available
        Dim quantityRequired As Double
        Dim quantityAvailable As Double
        Dim success As Boolean = False
        Dim x As Integer
        Dim mField As IField

        For Each mField In section.SectionConfiguration.Fields

            If TypeOf mField.Tag Is PropertyListField Then
                Dim propertyListCell As PropertyListCell = CType(section.SectionCells(mField).Tag, PropertyListCell)
                Dim propertyInstance As PropertyInstance

                For Each propertyInstance In propertyListCell.PropertyInstances
                    If Not propertyInstance.Value Is Nothing And Not String.IsNullOrEmpty(propertyInstance.Value) Then
                        For x = 0 To UBound(mRegMappings)
                            If Len(mRegMappings(x, 0, 0)) > 0 Then
                                Dim strary() As String = Split(mRegMappings(x, 0, 0), ".")

                                If UBound(strary) = 1 Then
                                    If strary(0) = mField.Name Then
                                        If strary(1) = propertyInstance.Name Then

                                            If mRegMappings(x, 1, 1).ToUpper.Equals("INV_CONTAINERS.QTY_INITIAL") Then
                                                Dim value As Double
                                                ' A value that does not parse leaves the earlier
                                                ' number in place instead of zeroing it.
                                                If Double.TryParse(Trim(propertyInstance.Value).Trim((propertyInstance.PropertyUnits & "").ToCharArray()), value) Then quantityRequired = value
                                            End If

                                            If mRegMappings(x, 1, 1).ToUpper.Equals("INV_CONTAINERS.QTY_MAX") Then
                                                Dim value As Double
                                                If Double.TryParse(Trim(propertyInstance.Value).Trim((propertyInstance.PropertyUnits & "").ToCharArray()), value) Then quantityAvailable = value
                                            End If

                                            Exit For

                                        End If
                                    End If
                                End If
                            End If
                        Next

                    End If
                Next
            End If

        Next


        If quantityRequired <= quantityAvailable Then success = True

        Return success

    End Function

    '*****************************************************************************
    Private Function ConstructXMLCommand( _
                        ByVal commandTag As String, _
                        ByVal EName As String, _
                        ByVal EValue As String, _
                        ByVal EName2 As String, _
                        ByVal EValue2 As String, _
                        ByVal EName3 As String, _
                        ByVal EValue3 As String, _
                        ByVal EName4 As String, _
                        ByVal EValue4 As String, _
                        ByVal EName5 As String, _
                        ByVal EValue5 As String, _
                        ByVal EName6 As String, _
                        ByVal EValue6 As String, _
                        ByVal EName7 As String, _
                        ByVal EValue7 As String, _
                        ByVal EName8 As String, _
                        ByVal EValue8 As String, _
                      ByVal credentialsOpt As String) As Xml.XmlDocument
        '*****************************************************************************

        Me.Connection.WriteLogStream("==>> ENChemRegRegistration.ENSubmitFT:  Function ConstructXMLCommand started.")
        ' Builds the command document. The root command element is named "Top_" plus commandTag
        ' and holds three children. First comes an empty "_" marker element. Next comes an element
        ' named commandTag with the eight name/value pairs in argument order and an optional
        ' sessiontag child. Last comes an "object" element filled by AppendPath. DoCommand
        ' switches on the Top_ name, finds the payload by commandTag, and for UpdateContainer
        ' reads the sibling after the marker. Names must be valid XML names or CreateElement
        ' throws.
        Dim loverbNode As Xml.XmlElement
        Dim locommandNode As Xml.XmlElement
        Dim loparmNode As Xml.XmlElement
        Dim loapPathNode As Xml.XmlElement
        Dim locommandroot As Xml.XmlDocument
        Dim elem As Xml.XmlElement
        ' Create a blank XML Document
        locommandroot = New Xml.XmlDocument

        ' Append Command to XML Document
        elem = LanveTec.ENFramework.Client.XmlCommand.AppendCommand(locommandroot, "Top_" & commandTag)
        ' The variable is overwritten on the next line, but the marker element itself stays in the
        ' document and must stay ahead of the payload for DoCommand's UpdateContainer case.
        locommandNode = elem.AppendChild(locommandroot.CreateElement("_" & commandTag))

        locommandNode = elem.AppendChild(locommandroot.CreateElement(commandTag))

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName))
        loverbNode.InnerText = EValue

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName2))
        loverbNode.InnerText = EValue2

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName3))
        loverbNode.InnerText = EValue3

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName4))
        loverbNode.InnerText = EValue4

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName5))
        loverbNode.InnerText = EValue5

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName6))
        loverbNode.InnerText = EValue6

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName7))
        loverbNode.InnerText = EValue7

        loverbNode = locommandNode.AppendChild(locommandroot.CreateElement(EName8))
        loverbNode.InnerText = EValue8
        ' Only this exact option adds the session tag. DoCommand then ignores username and
        ' password and calls the single-sign-on service methods.
        If credentialsOpt = "ELNCredentials" Then
            loverbNode = locommandNode.AppendChild(locommandroot.CreateElement("sessiontag"))
            loverbNode.InnerText = Me.Connection.Session.Tag.ToString()
        End If

        loparmNode = elem.AppendChild(locommandroot.CreateElement("object"))
        loapPathNode = Me.AppendPath(loparmNode)

        Me.Connection.WriteLogStream("==>> ENChemregRegistration.ENSubmitFT:  Function ConstructXMLCommand eneded.")
        Return locommandroot

    End Function

    '**********************************************************************************
    Private Function UpdateBatch() As Boolean
        '**********************************************************************************

        Dim result As Xml.XmlDocument
        ' Runs a batch update. It loads the settings, validates the form, builds mUpdateFields
        ' from the batch mappings and requires both reg and batch numbers. It sends an
        ' "updatebatch" command only after the user answers Yes to the configured prompt. It
        ' returns True only when the reply is shorter than 12 characters. Early exits, a No
        ' answer, an UpdateBatchPrompt other than "1" and a missing reply all return False.
        Dim mOn As Boolean
        Dim xResponseDoc As Xml.XmlElement
        Dim UpdateBatchMessage As String = String.Empty
        Dim UpdateBatchPrompt As String = String.Empty
        Dim regmethod As String = "", RegFormPropList As String = "", TempidPropName As String = ""
        Dim BatchNumberPropName As String = "", RegNumberPropName As String = "", credentialsOpt As String = ""

        Dim msErrorString As String = ""
        Dim RegType As String = ""



        ' The named arguments pass GroupName as a throwaway literal and route ChangeStateName into
        ' mChangeStateName.
        If GetConfigurationProperties(RegType, regmethod, RegFormPropList, TempidPropName, RegNumberPropName, BatchNumberPropName, credentialsOpt, mUsername, mPassword, mWSDL, mHostName, UpdateBatchMessage, UpdateBatchPrompt, ChangeStateName:=mChangeStateName, GroupName:="") Then
            Cursor.Current = Cursors.WaitCursor
            ' Perform Registration Validations
            GetValidationConfigProperties()
            msErrorString = DoValidation(mSection, mSectionType, mSectionSetView)
            ' Mapping and string building happen only after validation passes, so a rejected form
            ' sends nothing.
            If Len(msErrorString) = 0 Then

                GetBatchMappingConfigProperties()
                AddBatchValuesToBatchMappings()
                ' BuildUpdateFieldString runs before the reg and batch numbers are checked, so it
                ' needs at least one Batch_Field target even when the update is refused
                ' afterwards.
                BuildUpdateFieldString()

                If Not GetRegBatchNumFromForm(RegFormPropList, RegNumberPropName, BatchNumberPropName) Then
                    MsgBox("Update batch cannot proceed. The Reg Number or Batch Number must be specified.", MsgBoxStyle.Critical, "Update Batch")
                    Exit Function
                End If

                If UpdateBatchPrompt = "1" Then
                    If MsgBox(UpdateBatchMessage, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Update Batch") = vbYes Then
                        mOn = True
                    End If
                End If


                If mOn Then
                    result = ConstructXMLCommand("updatebatch", "batchnumber", mBatchNumber, "regnumber", mRegNumber, "wsdl", mWSDL, "username", mUsername, "password", mPassword, "fields", mUpdateFields, "hostname", mHostName, "strucdata", "", credentialsOpt)

                    xResponseDoc = CType(Me.Connection, ENCConnection).DoCommands(result)
                    If Not xResponseDoc Is Nothing Then
                        ' A short reply is taken as the batch's internal ID; any longer text is
                        ' shown as an unrecognised response.
                        If Len(xResponseDoc.InnerText) < 12 Then
                            MsgBox("Batch Successfully updated, Batch Internal ID: " & xResponseDoc.InnerText, MsgBoxStyle.Information, "Update Batch")
                            UpdateBatch = True
                        Else
                            MsgBox("unrecognized response " & xResponseDoc.InnerText, MsgBoxStyle.Critical, "Registration")
                            UpdateBatch = False
                        End If
                    End If
                End If
            Else
                Cursor.Current = Cursors.Default
                MsgBox(msErrorString, MsgBoxStyle.Critical, "Validation")
                Exit Function
            End If
        End If
        Return UpdateBatch
    End Function

    ''' <summary>
    ''' Reads the three menu switches; the third output comes from the PrintBarcode attribute.
    ''' Always returns True.
    ''' </summary>
    Private Function GetFunctionality(ByRef UpdateBatch As String, ByRef RegisterStructure As String, ByRef CreateContainer As String) As Object

        With Me.ConfigXmlElement

            UpdateBatch = NonNull.NonNullString(.GetAttribute("UpdateBatch"))
            RegisterStructure = NonNull.NonNullString(.GetAttribute("RegisterStructure"))
            CreateContainer = NonNull.NonNullString(.GetAttribute("PrintBarcode"))
        End With
        Return True
    End Function
    ''' <summary>
    ''' GetStyle reports this tool as a menu, and its work is done in MenuClicked.
    ''' </summary>
    Public Sub Clicked(ByVal sender As Object, ByVal e As LanveTec.ENFramework.Client.ToolClickedEventArgs) Implements IENCommand.Clicked
        'Nothing needs to be done here.

    End Sub

    ''' <summary>
    ''' Captures the selected view, section and section configuration for later callbacks, then
    ''' decides whether the tool is enabled. When ChangeStateName is set, the tool is enabled only
    ''' for a connected user whose home collection has a "User Group" parent named UserGroup, and
    ''' only while the selected collection is not in that state. Without ChangeStateName it is
    ''' enabled whenever the connection is up. Sections whose set belongs to a section type or a
    ''' collection type never enable it.
    ''' </summary>
    Public Sub GetIsEnabled(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs) Implements IENCommand.GetIsEnabled
        Dim userGroup As String
        ' Returning here leaves e.Response unset by this method and keeps the previously captured
        ' section.
        If CType(sender, LanveTec.ENFramework.Client.ISectionSetView).SelectedSection Is Nothing Then Return
        mSectionSetView = CType(sender, LanveTec.ENFramework.Client.ISectionSetView)
        mSection = mSectionSetView.SelectedSection
        mSectionType = mSection.SectionConfiguration


        Dim collection As ENFramework.ICollection
        Dim changeStateName As String
        Dim isEnabled As Boolean = False
        Dim ConfigureXmlElement As System.Xml.XmlElement = Me.ConfigXmlElement()
        userGroup = NonNull.NonNullString(ConfigureXmlElement.GetAttribute("UserGroup"))
        changeStateName = NonNull.NonNullString(ConfigureXmlElement.GetAttribute("ChangeStateName"))
        ConfigureXmlElement = Nothing
        'Check to see if the user is logged in and the appropriate Home Collection is set.
        If Not CType(CType(Host, ENFramework.IENConfigurationObject).Connection, LanveTec.ENFramework.Client.ENCConnection).IsConnected Then
            isEnabled = False
        ElseIf Len(changeStateName) > 0 Then
            Dim refCollection As ENFramework.ICollection = CType(Host, ENFramework.IENConfigurationObject).Connection.LoggedInUserHomeCollection
            For Each collRef As ENFramework.IReference In refCollection.Parents
                collection = collRef.Container
                ' Both the collection type name and the group name must match exactly, and the
                ' first match ends the search.
                If collection.CollectionType.Name = "User Group" AndAlso collection.Name = userGroup Then
                    isEnabled = True
                    Exit For
                End If
            Next
        End If
        ' This check overrides the group result above, so it must stay after the group search.
        If TypeOf mSectionSetView.SectionSet.Collection Is ENFramework.ISectionType Or TypeOf mSectionSetView.SectionSet.Collection Is ENFramework.ICollectionType Then
            isEnabled = False
        Else
            If Len(changeStateName) > 0 Then
                ' Being in the configured state disables the tool even for group members; any
                ' other state keeps the group result.
                If mSectionSetView.ConnectionView.SelectedCollection.State.Name = changeStateName Then
                    isEnabled = False
                End If
            Else
                ' Without a configured state, the group check is bypassed and the connection
                ' status alone decides.
                isEnabled = CType(CType(Host, ENFramework.IENConfigurationObject).Connection, LanveTec.ENFramework.Client.ENCConnection).IsConnected
            End If
        End If
        e.Response = isEnabled
    End Sub

    ''' <summary>
    ''' The tool is always visible; GetIsEnabled decides whether it can be used.
    ''' </summary>
    Public Sub GetIsVisible(ByVal sender As Object, ByVal e As System.Windows.Forms.QuestionEventArgs) Implements IENCommand.GetIsVisible
        e.Response = True
    End Sub

    Public Sub GetStyle(ByVal sender As Object, ByVal e As LanveTec.ENFramework.Client.ToolGetTypeEventArgs) Implements IENCommand.GetStyle
        e.ToolType = LanveTec.ENFramework.Client.ToolType.Menu
    End Sub

    ''' <summary>
    ''' Builds the menu from the settings. "Create Container" (tag register_structure) appears when
    ''' RegisterStructure is "True", "Update Container" (tag update_batch) when UpdateBatch is
    ''' "True", and "Print Barcode" (tag print_barcode) when PrintBarcode is "True". Each value is
    ''' compared case-sensitively against "True". The tags are the cases that MenuClicked handles.
    ''' </summary>
    Public Sub LoadMenus(ByVal sender As Object, ByVal e As LanveTec.ENFramework.Client.ToolMenuLoadEventArgs) Implements IENCommand.LoadMenus
        If CType(sender, LanveTec.ENFramework.Client.ISectionSetView).SelectedSection Is Nothing Then Return
        mSectionSetView = CType(sender, LanveTec.ENFramework.Client.ISectionSetView)

        Dim CreateContainer As String = ""
        Dim UpdateBatch As String = ""
        Dim registerStructure As String = ""
        If CBool(GetFunctionality(UpdateBatch, registerStructure, CreateContainer)) Then

            If registerStructure = "True" Then
                e.MenuContainer.Add("Create Container", True, False, "register_structure")
            End If

            If UpdateBatch = "True" Then
                e.MenuContainer.Add("Update Container", True, False, "update_batch")

            End If

            If CreateContainer = "True" Then
                ' Print Barcode is added with its first flag True only when the batch number
                ' property has a non-blank value. Otherwise it is added with that flag False, so
                ' the item appears either way.
                Dim BatchNumberPropertyCaption As String = NonNull.NonNullString(ConfigXmlElement.GetAttribute("reg_form_proplist_batchnumber_prop"))
                Dim RegFormPropList As String = NonNull.NonNullString(ConfigXmlElement.GetAttribute("reg_form_proplist"))
                Dim mField As IField = Nothing
                Dim isPrinting As Boolean = False
                If mSectionSetView.SelectedSection.SectionConfiguration.Fields.TryGet(RegFormPropList, mField) Then
                    Dim propertyListCell As PropertyListCell = CType(mSection.SectionCells(mField).Tag, PropertyListCell)
                    For Each propertyInstance As PropertyInstance In propertyListCell.PropertyInstances
                        If propertyInstance.Name = BatchNumberPropertyCaption Then
                            If Len(Trim(propertyInstance.Value)) > 0 Then
                                e.MenuContainer.Add("Print Barcode", True, False, "print_barcode")
                                isPrinting = True
                            End If
                        End If
                    Next
                End If
                If Not isPrinting Then
                    e.MenuContainer.Add("Print Barcode", False, False, "print_barcode")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the menu command picked by tag. Each branch reloads the settings, talks to the server
    ''' through ConstructXMLCommand and DoCommands, and writes results back into the form's property
    ''' list. Any exception, including a bad wsdl_path rejected by Uri, ends up in the Catch, which
    ''' resets the cursor and shows the error.
    ''' </summary>
    Public Sub MenuClicked(ByVal sender As Object, ByVal e As ToolMenuItemClickedEventArgs) Implements IENCommand.MenuClicked
        Dim result As Xml.XmlDocument
        Dim xResponseDoc As Xml.XmlElement
        Dim url As String
        Dim scheme As String
        Dim webForm As frmBrowserContainer

        Dim regFieldValuesString As String
        Dim regNumer As String = String.Empty
        Dim batchNumber As String = String.Empty
        Dim compoundId As String = String.Empty
        Dim RegFormPropList As String = String.Empty
        Dim regtype As String = String.Empty
        Dim regmethod As String = String.Empty
        Dim TempidPropName As String = String.Empty
        Dim RegNumberPropName As String = String.Empty
        Dim BatchNumberPropName As String = String.Empty
        Dim credentialsOpt As String = ""
        Dim UpdateBatchMessage As String = String.Empty
        Dim UpdateBatchPrompt As String = String.Empty
        Dim ChangeStateName As String = String.Empty
        Dim GroupName As String = String.Empty
        Cursor.Current = Cursors.WaitCursor
        Me.Connection.WriteLogStream("==>> ENChemRegRegistration.ENSubmitFT:  Function IENFormTool_MenuClicked started")

        Try
            Select Case e.MenuTag
                Case "print_barcode"
                    ' print_barcode looks up the container ID for the batch number shown on the
                    ' form and opens the label page for that container in a browser dialog.
                    Dim barcode As String = ""
                    Cursor.Current = Cursors.WaitCursor
                    If GetConfigurationProperties(regtype, regmethod, RegFormPropList, TempidPropName, RegNumberPropName, BatchNumberPropName, credentialsOpt, mUsername, mPassword, mWSDL, mHostName, UpdateBatchMessage, UpdateBatchPrompt, ChangeStateName, GroupName) Then
                        Dim mproparrayField As IField = Nothing
                        If mSectionSetView.SelectedSection.SectionConfiguration.Fields.TryGet(RegFormPropList, mproparrayField) Then
                            Dim propertyListCell As PropertyListCell = CType(mSection.SectionCells(mproparrayField).Tag, PropertyListCell)
                            Dim propertyInstance As PropertyInstance
                            For Each propertyInstance In propertyListCell.PropertyInstances
                                ' The first property whose name equals the batch number setting
                                ' supplies the barcode, trimmed.
                                If propertyInstance.Name = BatchNumberPropName Then
                                    barcode = Trim(propertyInstance.Value)
                                    Exit For
                                End If
                            Next
                        Else
                            Cursor.Current = Cursors.Default
                            Exit Sub
                        End If
                        ' The scheme of the web service address is reused for the label page, so
                        ' both use the same protocol.
                        Dim myuri As New Uri(mWSDL)
                        scheme = myuri.Scheme
                    Else
                        Cursor.Current = Cursors.Default
                        Exit Sub
                    End If
                    If Len(barcode) > 0 Then
                        ' regtype and regmethod here carry whatever values an earlier update or
                        ' create command left in mRegType and mRegMethod. The barcode travels in
                        ' the fields element, where DoCommand reads it back.
                        result = ConstructXMLCommand("GetContainerID", "regtype", mRegType, "regmethod", mRegMethod, "wsdl", mWSDL, "username", mUsername, "password", mPassword, "strucdata", mStrucData, "fields", barcode, "hostname", mHostName, credentialsOpt)
                        xResponseDoc = CType(Me.Connection, ENCConnection).DoCommands(result)

                        If Not xResponseDoc Is Nothing Then

                            ' A reply under 10 characters is taken as the container ID; anything
                            ' else leads to no dialog.
                            If Len(xResponseDoc.InnerText) < 10 Then
                                Dim ContainerID As String = xResponseDoc.InnerText
                                ' The query passes the configured username and password, plus the
                                ' session ticket when ELNCredentials is set. IIf evaluates both
                                ' branches, so the session tag is read even when it is not used.
                                url = IIf(credentialsOpt = "ELNCredentials", "ticket=" & Me.Connection.Session.Tag.ToString() & "&", "") & "csusername=" & mUsername & "&csuserid=" & mPassword & "&ShowInList=containers&ContainerID=" & ContainerID
                                Dim printLabelURL As String = String.Concat(scheme, "://", mHostName, "/ChemInv/GUI/printlabel.asp?Source=eln")
                                webForm = New frmBrowserContainer
                                With webForm
                                    .Initialize(Me.Connection, url, printLabelURL)
                                    .ShowDialog()
                                End With
                            End If
                        End If
                    End If
                    Exit Sub
                ' update_batch validates the form, then sends the mapped values together with the
                ' compound ID and barcode so that the server updates the matching container.
                Case "update_batch"
                    mSection = mSectionSetView.SelectedSection
                    If GetConfigurationProperties(regtype, regmethod, RegFormPropList, TempidPropName, RegNumberPropName, BatchNumberPropName, credentialsOpt, mUsername, mPassword, mWSDL, mHostName, UpdateBatchMessage, UpdateBatchPrompt, ChangeStateName, GroupName) Then
                        Dim myuri As New Uri(mWSDL)
                        scheme = myuri.Scheme
                        Cursor.Current = Cursors.WaitCursor
                        mRegMethod = GetRegMethod(regmethod)
                        mRegType = GetRegType(regtype)
                        GetValidationConfigProperties()
                        Dim configMessage As String = DoValidation(mSection, mSectionType, mSectionSetView)
                        If Len(configMessage) > 0 Then
                            Cursor.Current = Cursors.Default
                            MsgBox(configMessage, MsgBoxStyle.Critical, "Validation")
                            Exit Sub
                        End If
                        GetRegMappingConfigProperties()
                        AddRegValuesToRegMappings()
                        ' Passing "" for the reg and batch number names keeps those properties
                        ' from being excluded, so a mapped reg number property is sent too.
                        mRegFieldValuesString = GetFieldValuesStringFromRegForm(mSection, TempidPropName, RegNumberPropName:="", BatchNumberPropName:="")
                        Dim strCmpdIDContIDBarcode As String = GetCmpdIDContIDBarcodeStringFromINVForm(mSection, TempidPropName, RegNumberPropName, BatchNumberPropName)
                        ' The identifiers are appended after "&&"; when there are none, the string
                        ' ends with a bare "&&".
                        mRegFieldValuesString = mRegFieldValuesString & "&&" & strCmpdIDContIDBarcode
                        result = ConstructXMLCommand("UpdateContainer", "regtype", "UpdateBatch", "regmethod", mRegMethod, "wsdl", mWSDL, "username", mUsername, "password", mPassword, "strucdata", mStrucData, "fields", mRegFieldValuesString, "hostname", mHostName, credentialsOpt)
                        xResponseDoc = CType(Me.Connection, ENCConnection).DoCommands(result)
                        ' Results are reported only when no registration type is configured.
                        If regtype = "" Then
                            ' A short reply is the barcode of the updated container; a longer one
                            ' is shown as the error text.
                            If Len(xResponseDoc.InnerText) < 12 Then
                                Cursor.Current = Cursors.Default
                                MsgBox("Container with barcode (" & xResponseDoc.InnerText & ") successfully updated.", MsgBoxStyle.Information, "Update Container")
                                Cursor.Current = Cursors.Default
                            Else
                                Cursor.Current = Cursors.Default
                                MsgBox(xResponseDoc.InnerText, MsgBoxStyle.Critical, "Update Container")
                                Cursor.Current = Cursors.Default
                                Exit Sub
                            End If
                        End If
                    End If
                ' register_structure validates the form and the quantities. It then creates a
                ' container directly when the form already names both IDs; otherwise it first
                ' resolves the compound through GetCmpdID.
                Case "register_structure"
                    mSection = mSectionSetView.SelectedSection
                    If GetConfigurationProperties(regtype, regmethod, RegFormPropList, TempidPropName, RegNumberPropName, BatchNumberPropName, credentialsOpt, mUsername, mPassword, mWSDL, mHostName, UpdateBatchMessage, UpdateBatchPrompt, ChangeStateName, GroupName) Then
                        Cursor.Current = Cursors.WaitCursor
                        Dim uri As New Uri(mWSDL)
                        scheme = uri.Scheme
                        mRegMethod = GetRegMethod(regmethod)
                        mRegType = GetRegType(regtype)
                        GetValidationConfigProperties()
                        Dim configMessage As String = DoValidation(mSection, mSectionType, mSectionSetView)
                        If Len(configMessage) > 0 Then
                            Cursor.Current = Cursors.Default
                            MsgBox(configMessage, MsgBoxStyle.Critical, "Validation")
                            Exit Sub
                        End If
                        GetRegMappingConfigProperties()

                        AddRegValuesToRegMappings()
                        mRegFieldValuesString = GetFieldValuesStringFromRegForm(mSection, TempidPropName, RegNumberPropName, BatchNumberPropName)

                        ' The structure is fetched only after validation has passed, and the
                        ' quantity check runs before anything is sent.
                        mStrucData = GetStructureData(mStrucData)
                        If Not DoQuantityValidation(mSection) Then
                            Cursor.Current = Cursors.Default
                            MsgBox("Sorry, can not proceed - Amount cannot exceed container size.", MsgBoxStyle.Critical, "Inventory integration")
                            Exit Sub
                        End If
                        ' Reversing the whole string, splitting on "&&" and reversing each piece
                        ' splits from the right, so an escaped "\&" next to a separator stays with
                        ' its value. Example: a forward split of "a=x\&&&b=y" gives "a=x\" and
                        ' "&b=y", but this method gives "b=y" and "a=x\&". The pieces come out in
                        ' reverse order, which the lookups below do not depend on.
                        mRegFieldValuesString = ReverseString(mRegFieldValuesString)
                        Dim array() As String = Split(mRegFieldValuesString, "&&")
                        Dim n As Integer
                        For n = 0 To array.Length - 1
                            array(n) = ReverseString(array(n))
                        Next

                        ' Reversing again restores the original string for sending.
                        mRegFieldValuesString = ReverseString(mRegFieldValuesString)
                        Dim i As Integer
                        Dim prop() As String

                        Dim aParts() As String = New String(0) {"="}
                        For i = 0 To UBound(array)
                            ' A piece starting with INV_CONTAINERS.REG_ID_FK fills batchNumber,
                            ' and one starting with INV_CONTAINERS.Batch_Number_FK fills regNumer;
                            ' both prefixes are compared case-insensitively. A value that itself
                            ' contains "=" splits into more than two parts and is ignored.
                            If UCase(Left(array(i), 24)) = UCase("INV_CONTAINERS.REG_ID_FK") Then
                                prop = array(i).Split(aParts, System.StringSplitOptions.None)
                                If UBound(prop) = 1 Then
                                    batchNumber = prop(1)
                                End If
                            ElseIf UCase(Left(array(i), 30)) = UCase("INV_CONTAINERS.Batch_Number_FK") Then
                                prop = Split(array(i), "=")
                                If UBound(prop) = 1 Then
                                    regNumer = prop(1)
                                End If
                            End If
                        Next

                        ' With either number missing, the compound is looked up or created first
                        ' through GetCmpdID; with both present, the container is created directly.
                        If String.IsNullOrEmpty(regNumer) Or String.IsNullOrEmpty(batchNumber) Then

                            result = ConstructXMLCommand("GetCmpdID", "regtype", mRegType, "regmethod", mRegMethod, "wsdl", mWSDL, "username", mUsername, "password", mPassword, "strucdata", mStrucData, "fields", mRegFieldValuesString, "hostname", mHostName, credentialsOpt)

                            xResponseDoc = CType(Me.Connection, ENCConnection).DoCommands(result)
                            If Not xResponseDoc Is Nothing Then
                                ' A short reply is the new container's barcode, which is written
                                ' into the batch number property. The STATUS element may also
                                ' carry the CompoundID found by DoCommand, which goes into the reg
                                ' number property.
                                If Len(xResponseDoc.InnerText.Trim) < 12 Then

                                    'Update status Column
                                    UpdatePropListWithResults(RegFormPropList, BatchNumberPropName, xResponseDoc.InnerText)
                                    Dim statusnode As Xml.XmlNode = xResponseDoc.SelectSingleNode("//STATUS")
                                    If (Not statusnode.Attributes("CompoundID") Is Nothing AndAlso Not (String.IsNullOrEmpty(statusnode.Attributes("CompoundID").Value))) Then

                                        'Update the Parent Compound ID.
                                        UpdatePropListWithResults(RegFormPropList, RegNumberPropName, statusnode.Attributes("CompoundID").Value)
                                    End If


                                ElseIf Left(xResponseDoc.InnerText, 10) = "CSUserName" Or Left(xResponseDoc.InnerText, 6) = "ticket" Then
                                    ' DoCommand returns its own post data when its search found
                                    ' several compounds. That text starts with the ticket or
                                    ' CSUserName and is handed to a browser dialog, where the user
                                    ' can pick or create the substance.
                                    regFieldValuesString = xResponseDoc.InnerText
                                    url = String.Concat(scheme, "://", mHostName, "/ChemInv/GUI/CreateSubstance3.asp")
                                    ' gCompoundID is cleared before the dialog opens and read
                                    ' after it closes, so a value from an earlier run cannot be
                                    ' reused. Cancelling the dialog ends the command.
                                    gCompoundID = ""
                                    webForm = New frmBrowserContainer
                                    With webForm
                                        .Initialize(Me.Connection, regFieldValuesString, url)
                                        If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                                    End With
                                    compoundId = gCompoundID
                                    webForm = Nothing
                                    If Len(compoundId) > 0 Then
                                        ' The chosen compound is appended as
                                        ' inv_containers.compound_ID_FK before the container is
                                        ' created.
                                        mRegFieldValuesString = mRegFieldValuesString & "&&inv_containers.compound_ID_FK=" & compoundId
                                        result = ConstructXMLCommand("CreateContainer", "regtype", mRegType, "regmethod", mRegMethod, "wsdl", mWSDL, "username", mUsername, "password", mPassword, "strucdata", mStrucData, "fields", mRegFieldValuesString, "hostname", mHostName, credentialsOpt)
                                        xResponseDoc = CType(Me.Connection, ENCConnection).DoCommands(result)
                                        If Not xResponseDoc Is Nothing AndAlso regtype = "" Then
                                            If Len(xResponseDoc.InnerText.Trim) < 12 Then
                                                UpdatePropListWithResults(RegFormPropList, BatchNumberPropName, xResponseDoc.InnerText.Trim)

                                                'Update the Reg Number.
                                                UpdatePropListWithResults(RegFormPropList, RegNumberPropName, compoundId)

                                            End If
                                        End If
                                        '**** Container is successfully created.
                                    Else
                                        ' Reached when the dialog closes without a compound ID.
                                        MsgBox("Compound ID cannot be null." & xResponseDoc.InnerText, MsgBoxStyle.Critical, "INV Registration")
                                    End If
                                Else
                                    ' Any other long reply, such as the raw page text that
                                    ' DoCommand returns when the compound could not be identified,
                                    ' is reported here.
                                    MsgBox("Unrecognized response from server. Please contact system administrator ", MsgBoxStyle.Critical, "INV Registration")
                                End If
                            End If
                        Else
                            ' The direct path sends no structure, because both IDs are already on
                            ' the form.
                            mStrucData = String.Empty
                            result = ConstructXMLCommand("CreateContainer", "regtype", mRegType, "regmethod", mRegMethod, "wsdl", mWSDL, "username", mUsername, "password", mPassword, "strucdata", mStrucData, "fields", mRegFieldValuesString, "hostname", mHostName, credentialsOpt)
                            xResponseDoc = CType(Me.Connection, ENCConnection).DoCommands(result)

                            If Not xResponseDoc Is Nothing AndAlso regtype = "" Then
                                If regtype = "" Then
                                    If Len(xResponseDoc.InnerText.Trim) < 12 Then

                                        UpdatePropListWithResults(RegFormPropList, BatchNumberPropName, xResponseDoc.InnerText.Trim)

                                        'Update the Reg Number.
                                        If Len(compoundId) > 0 Then UpdatePropListWithResults(RegFormPropList, RegNumberPropName, compoundId)

                                    End If
                                End If
                            End If
                        End If

                    Else
                        MsgBox("The Form Tool is not configured Properly. Please contact your System Administrator", MsgBoxStyle.Critical, "Registration")


                    End If

                    Me.Connection.WriteLogStream("==>> ENChemRegServReq.ServiceRequestsFT:  Function IENFormTool_MenuClicked ended")
            End Select


        Catch ex As Exception
            Cursor.Current = Cursors.Default

            ErrorUtil.ErrorMsgBox(ex, "Inventory integration", Me.Connection)
        End Try
    End Sub

    ''' <summary>
    ''' Server-side handler for the commands built by ConstructXMLCommand. It switches on the Top_
    ''' element name, copies the child texts into locals, then runs one action chosen by commandTag.
    ''' GetCmpdID posts a substance form and, when exactly one compound ID comes back, creates the
    ''' container; CreateContainer, GetContainerID and UpdateContainer call the matching SOAP
    ''' method. When a session tag is present, username and password are not read and the
    ''' single-sign-on variants are used. The answer is a STATUS element holding the service reply;
    ''' an unrecognised verb gets it back empty.
    ''' </summary>
    Public Function DoCommand(ByVal verbNode As System.Xml.XmlElement, ByVal resultDoc As System.Xml.XmlDocument) As System.Xml.XmlElement Implements LanveTec.ENFramework.Server.IENCommandHandler.DoCommand

        Dim statusNode As System.Xml.XmlElement = resultDoc.CreateElement("STATUS")
        Dim soapPort As New COWSWebServiceMethodsSoapPort

        Dim soapResponse As String
        Dim postData As String
        Dim result As String
        Dim scheme As String = String.Empty
        Dim regmethod As String
        Dim y As Integer
        Dim commandTag As String = String.Empty
        Dim username As String = String.Empty
        Dim password As String = String.Empty
        Dim struc As String = String.Empty
        Dim regfields As String = String.Empty
        Dim webServiceAddress As String = String.Empty
        Dim reghost As String = String.Empty
        Dim substance_name As String = String.Empty
        Dim ACX_ID As String = String.Empty
        Dim CAS As String = String.Empty
        Dim compound_id As String = String.Empty
        Dim printedBarcode As String = String.Empty
        Dim sessionTag As String

        Me.Connection.WriteLogStream("==>> ENINVRegistration.ENSubmitFT:  Function DoCommand started.")
        sessionTag = ""
        Try
            ' The session tag is looked up anywhere below the verb node, so it applies to
            ' whichever case follows.
            If Not verbNode.SelectSingleNode(".//sessiontag") Is Nothing Then
                sessionTag = verbNode.SelectSingleNode(".//sessiontag").InnerText
            End If
            Select Case verbNode.Name
                Case "Top_CreateContainer"

                    For x As Integer = 0 To verbNode.ChildNodes.Count() - 1
                        If verbNode.ChildNodes.Item(x).Name = "CreateContainer" Then
                            Dim node As Xml.XmlNode = verbNode.ChildNodes.Item(x)
                            For y = 0 To node.ChildNodes.Count - 1
                                If node.ChildNodes.Item(y).Name = "regtype" Then
                                    ' commandTag is set only when a regtype child is present, and
                                    ' ConstructXMLCommand always writes one.
                                    commandTag = "CreateContainer"

                                ElseIf node.ChildNodes.Item(y).Name = "regmethod" Then
                                    If node.ChildNodes.Item(y).ChildNodes.Count > 0 Then
                                        regmethod = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                    End If

                                ElseIf node.ChildNodes.Item(y).Name = "username" And String.IsNullOrEmpty(sessionTag) Then
                                    ' These reads take the first child's value directly, so each
                                    ' element needs a text child; in this case only the regmethod
                                    ' and strucdata reads check first.
                                    username = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "password" And String.IsNullOrEmpty(sessionTag) Then
                                    password = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "strucdata" Then
                                    If node.ChildNodes.Item(y).ChildNodes.Count > 0 Then
                                        struc = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                    End If
                                ElseIf node.ChildNodes.Item(y).Name = "fields" Then
                                    regfields = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "wsdl" Then
                                    webServiceAddress = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                    ' Uri throws on a malformed address; the Catch below logs the
                                    ' exception and rethrows it.
                                    Dim uri As New Uri(webServiceAddress)
                                    scheme = uri.Scheme
                                ElseIf node.ChildNodes.Item(y).Name = "hostname" Then
                                    reghost = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                End If

                            Next
                        End If

                    Next
                Case "Top_UpdateContainer"


                    For x As Integer = 0 To verbNode.ChildNodes.Count() - 1
                        ' The payload is the sibling right after the "_UpdateContainer" marker, so
                        ' the marker must stay directly before it. A marker in last place leaves
                        ' node as Nothing.
                        If verbNode.ChildNodes.Item(x).Name = "_UpdateContainer" Then
                            regmethod = "UpdateBatch"
                            Dim node As Xml.XmlNode = verbNode.ChildNodes.Item(x + 1)

                            For y = 0 To node.ChildNodes.Count - 1
                                commandTag = "UpdateContainer"
                                If node.ChildNodes.Item(y).Name = "username" And String.IsNullOrEmpty(sessionTag) Then
                                    ' Each read in this case checks for a text child and falls
                                    ' back to "", so empty elements are tolerated here.
                                    username = IIf(node.ChildNodes.Item(y).ChildNodes.Count > 0, node.ChildNodes.Item(y).ChildNodes.Item(0).Value, "")
                                ElseIf node.ChildNodes.Item(y).Name = "password" And String.IsNullOrEmpty(sessionTag) Then
                                    password = IIf(node.ChildNodes.Item(y).ChildNodes.Count > 0, node.ChildNodes.Item(y).ChildNodes.Item(0).Value, "")
                                ElseIf node.ChildNodes.Item(y).Name = "fields" Then
                                    regfields = IIf(node.ChildNodes.Item(y).ChildNodes.Count > 0, node.ChildNodes.Item(y).ChildNodes.Item(0).Value, "")
                                ElseIf node.ChildNodes.Item(y).Name = "wsdl" Then
                                    webServiceAddress = IIf(node.ChildNodes.Item(y).ChildNodes.Count > 0, node.ChildNodes.Item(y).ChildNodes.Item(0).Value, "")
                                    Dim uri As New Uri(webServiceAddress)
                                    scheme = uri.Scheme
                                ElseIf node.ChildNodes.Item(y).Name = "hostname" Then
                                    reghost = IIf(node.ChildNodes.Item(y).ChildNodes.Count > 0, node.ChildNodes.Item(y).ChildNodes.Item(0).Value, "")
                                End If

                            Next
                        End If

                    Next

                Case "Top_GetCmpdID"


                    For x As Integer = 0 To verbNode.ChildNodes.Count() - 1
                        If verbNode.ChildNodes.Item(x).Name = "GetCmpdID" Then
                            Dim node As Xml.XmlNode = verbNode.ChildNodes.Item(x)
                            For y = 0 To node.ChildNodes.Count - 1
                                If node.ChildNodes.Item(y).Name = "regtype" Then
                                    commandTag = "GetCmpdID"
                                ElseIf node.ChildNodes.Item(y).Name = "regmethod" Then

                                ElseIf node.ChildNodes.Item(y).Name = "username" And String.IsNullOrEmpty(sessionTag) Then
                                    username = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "password" And String.IsNullOrEmpty(sessionTag) Then
                                    password = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "strucdata" Then
                                    If node.ChildNodes.Item(y).ChildNodes.Count > 0 Then
                                        struc = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                    End If
                                ElseIf node.ChildNodes.Item(y).Name = "fields" Then
                                    regfields = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "wsdl" Then
                                    webServiceAddress = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                    Dim uri As New Uri(webServiceAddress)
                                    scheme = uri.Scheme
                                ElseIf node.ChildNodes.Item(y).Name = "hostname" Then
                                    reghost = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                End If
                            Next
                        End If

                    Next

                Case "Top_GetContainerID"


                    For x As Integer = 0 To verbNode.ChildNodes.Count() - 1
                        If verbNode.ChildNodes.Item(x).Name = "GetContainerID" Then
                            Dim node As Xml.XmlNode = verbNode.ChildNodes.Item(x)
                            For y = 0 To node.ChildNodes.Count - 1
                                If node.ChildNodes.Item(y).Name = "regtype" Then
                                    commandTag = "GetContainerID"
                                ElseIf node.ChildNodes.Item(y).Name = "regmethod" Then

                                ElseIf node.ChildNodes.Item(y).Name = "username" And String.IsNullOrEmpty(sessionTag) Then
                                    username = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "password" And String.IsNullOrEmpty(sessionTag) Then
                                    password = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                ElseIf node.ChildNodes.Item(y).Name = "fields" Then
                                    regfields = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                    ' The fields text is the barcode sent by print_barcode.
                                    printedBarcode = regfields
                                ElseIf node.ChildNodes.Item(y).Name = "wsdl" Then
                                    webServiceAddress = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                    Dim uri As New Uri(webServiceAddress)
                                    scheme = uri.Scheme
                                ElseIf node.ChildNodes.Item(y).Name = "hostname" Then
                                    reghost = node.ChildNodes.Item(y).ChildNodes.Item(0).Value
                                End If
                            Next
                        End If

                    Next
            End Select

            If commandTag = "GetCmpdID" Then
                Dim Theform As String
                Dim search_ID() As String
                Dim i As Integer

                ' Same right-to-left split as in MenuClicked, so an escaped "\&" stays with its
                ' value.
                regfields = ReverseString(regfields)
                Dim array() As String = regfields.Split(New String() {"&&"}, System.StringSplitOptions.None)
                Dim n As Integer
                For n = 0 To array.Length - 1
                    array(n) = ReverseString(array(n))
                Next

                regfields = ReverseString(regfields)
                For i = 0 To UBound(array)
                    ' Pieces are found by substring match on the uppercased text, and Split with a
                    ' limit of 2 keeps any "=" that is part of the value.
                    If InStr(UCase(array(i)), "INV_CONTAINERS.ACX_ID") > 0 Then
                        search_ID = Split(array(i), "=", 2)
                        If UBound(search_ID) = 1 Then
                            ACX_ID = search_ID(1)
                        End If
                    ElseIf InStr(UCase(array(i)), "INV_CONTAINERS.CAS") > 0 Then
                        search_ID = Split(array(i), "=", 2)
                        If UBound(search_ID) = 1 Then
                            CAS = search_ID(1)
                        End If
                    ElseIf InStr(UCase(array(i)), "INV_CONTAINERS.SUBSTANCE_NAME") > 0 Then
                        search_ID = Split(array(i), "=", 2)
                        If UBound(search_ID) = 1 Then
                            substance_name = search_ID(1)
                        End If
                    End If
                Next

                ' Without structure data, the form omits the structure value. Both forms send the
                ' URL-encoded substance name, CAS and ACX_ID and request the
                ' Duplicate_Search_No_Add action.
                If struc = Nothing Or struc = String.Empty Then
                    Theform = "CompoundID=0&ManageMode=&isEmptyStruc=&inv_compounds.Density=&inv_compounds.Substance_Name=" & PostUtils.URLEncode(substance_name) & _
                    "&Substance_Name_orig=&inv_compounds.Structure.sstype=1&ExactSearchFields=inv_compounds.Structure" & _
                    "&add_order=inv_compounds&add_record_action=Duplicate_Search_No_Add" & _
                    "&commit_type=full_commit" & _
                    "&RelationalSearchFields=inv_compounds.Substance_Name%3B0%2Cinv_compounds.CAS%3B0%2Cinv_compounds.ACX_ID%3B0" & _
                    "%2Cinv_compounds.ALT_ID_1%3B0%2Cinv_compounds.ALT_ID_2%3B0%2Cinv_compounds.ALT_ID_3%3B0%2Cinv_compounds.ALT_ID_4%3B0" & _
                    "%2Cinv_compounds.ALT_ID_5%3B0%2Cinv_compounds.Conflicting_Fields" & _
                    "&inline=&inv_compounds.CAS=" & PostUtils.URLEncode(CAS) & _
                    "&inv_compounds.ACX_ID=" & PostUtils.URLEncode(ACX_ID) & _
                    "&return_location=&no_gui=true&action="
                Else
                    Theform = "CompoundID=0&ManageMode=&isEmptyStruc=&inv_compounds.Density=&inv_compounds.Substance_Name=" & PostUtils.URLEncode(substance_name) & _
                    "&Substance_Name_orig=&inv_compounds.Structure=" & PostUtils.URLEncode(struc) & "&inv_compounds.Structure.sstype=1&ExactSearchFields=inv_compounds.Structure" & _
                    "&add_order=inv_compounds&add_record_action=Duplicate_Search_No_Add" & _
                    "&commit_type=full_commit" & _
                    "&RelationalSearchFields=inv_compounds.Substance_Name%3B0%2Cinv_compounds.CAS%3B0%2Cinv_compounds.ACX_ID%3B0" & _
                    "%2Cinv_compounds.ALT_ID_1%3B0%2Cinv_compounds.ALT_ID_2%3B0%2Cinv_compounds.ALT_ID_3%3B0%2Cinv_compounds.ALT_ID_4%3B0" & _
                    "%2Cinv_compounds.ALT_ID_5%3B0%2Cinv_compounds.Conflicting_Fields" & _
                    "&inline=&inv_compounds.CAS=" & PostUtils.URLEncode(CAS) & _
                    "&inv_compounds.ACX_ID=" & PostUtils.URLEncode(ACX_ID) & _
                    "&return_location=&no_gui=true&action="
                End If

                postData = Theform
                ' Credentials go first: the ticket when a session tag exists, then CSUserName and
                ' CSUserID from the username and password.
                result = IIf(sessionTag = "", "", "ticket=" & sessionTag & "&") & "CSUserName=" & username & "&CSUserID=" & password

                postData = result & "&" & postData

                postData = postData & "&confirmcompoundselection=1"

                Me.Connection.WriteLogStream("Calling POST CreateSubstance3.asp; HostName: " & reghost & " Fields: " & Theform)

                ' The post goes to the host from the hostname element, using the scheme of the web
                ' service address.
                result = PostUtils.CShttpRequest2("POST", reghost, "/ChemInv/GUI/CreateSubstance3.asp?", "INVRegFT", postData, scheme)

                Me.Connection.WriteLogStream("Return from POST CreateSubstance3.asp; " & result)

                ' Exactly two "CompoundID:" markers mean that one compound was found. Its ID is
                ' the text after the first ">" that follows the second marker, up to the next "&".
                ' Example: "...CompoundID:a...CompoundID:b>77&x" yields "77".
                search_ID = Split(result, "CompoundID:")

                If UBound(search_ID) = 2 Then
                    search_ID = Split(search_ID(2), ">")
                    search_ID = Split(search_ID(1), "&")
                    compound_id = search_ID(0)
                    regfields = regfields & "&&INV_CONTAINERS.COMPOUND_ID=" & compound_id

                    'Compound Successfully Registered, Now Create Container
                    soapPort.Url = webServiceAddress

                    ' These two flags are appended to every container create and update;
                    ' IsAmpersandEscaped matches the "\&" escaping done on the client.
                    regfields = regfields & "&&inv_containers.IsFullLocation=true"
                    regfields = regfields & "&&IsAmpersandEscaped=true"

                    If sessionTag <> "" Then
                        Me.Connection.WriteLogStream("Calling SoapClient.CreateContainerSSO; Fields: " & regfields & " StructData: " & struc)
                        soapResponse = soapPort.CreateContainerSSO(sessionTag, regfields, struc)

                    Else
                        Me.Connection.WriteLogStream("Calling SoapClient.CreateContainer; Username: " & username & " Fields: " & regfields & " StructData: " & struc)
                        soapResponse = soapPort.CreateContainer(username, password, regfields, struc)

                    End If
                    Me.Connection.WriteLogStream("Return From SoapClient: " & soapResponse.Trim)
                    ' The compound ID travels back as an attribute, so MenuClicked can write it
                    ' into the reg number property.
                    If Not String.IsNullOrEmpty(compound_id) Then statusNode.SetAttribute("CompoundID", compound_id)
                    statusNode.InnerText = soapResponse.Trim

                Else
                    ' More than two markers return the post data itself, which MenuClicked
                    ' recognises by its leading ticket or CSUserName and opens in a browser. Fewer
                    ' markers return the raw page text.
                    If UBound(search_ID) > 2 Then

                        statusNode.InnerText = postData
                    Else
                        statusNode.InnerText = result
                    End If
                End If

            ElseIf commandTag = "CreateContainer" Then

                soapPort.Url = webServiceAddress
                soapResponse = soapPort.EchoString("ttt")

                regfields = regfields & "&&inv_containers.IsFullLocation=true"
                regfields = regfields & "&&IsAmpersandEscaped=true"
                If sessionTag <> "" Then
                    Me.Connection.WriteLogStream("Calling SoapClient.CreateContainerSSO; Fields: " & regfields)
                    soapResponse = soapPort.CreateContainerSSO(sessionTag, regfields, struc)
                Else
                    Me.Connection.WriteLogStream("Calling SoapClient.CreateContainer; Username: " & username & " Fields: " & regfields)
                    soapResponse = soapPort.CreateContainer(username, password, regfields, struc)
                End If
                Me.Connection.WriteLogStream("Return From SoapClient: " & soapResponse)
                statusNode.InnerText = soapResponse
            ElseIf commandTag = "GetContainerID" Then
                soapPort.Url = webServiceAddress
                Me.Connection.WriteLogStream("Calling SoapClient.FetchContainerIDViaBarcode; Barcode: " & printedBarcode & " Fields: " & regfields)

                If sessionTag <> "" Then
                    Me.Connection.WriteLogStream("Calling SoapClient.FetchContainerIDViaBarcodeSSO; Barcode: " & printedBarcode)
                    soapResponse = soapPort.FetchContainerIDViaBarcodeSSO(printedBarcode, sessionTag)

                Else
                    Me.Connection.WriteLogStream("Calling SoapClient.FetchContainerIDViaBarcode; Barcode: " & printedBarcode & " Fields: " & regfields)
                    ' Without a session, the username and password are sent uppercased.
                    soapResponse = soapPort.FetchContainerIDViaBarcode(printedBarcode, UCase(username), UCase(password))
                End If
                Me.Connection.WriteLogStream("Return From SoapClient: " & soapResponse)
                statusNode.InnerText = soapResponse
            ElseIf commandTag = "UpdateContainer" Then

                soapPort.Url = webServiceAddress
                Me.Connection.WriteLogStream("Going to Update container")
                soapResponse = soapPort.EchoString("ttt")

                regfields = regfields & "&&inv_containers.IsFullLocation=true"
                regfields = regfields & "&&IsAmpersandEscaped=true"

                If sessionTag <> "" Then
                    Me.Connection.WriteLogStream("Calling SoapClient.UpdateContainerSSO; Fields: " & regfields)
                    ' UpdateContainerSSO takes no structure data, so updates send field values
                    ' only.
                    soapResponse = soapPort.UpdateContainerSSO(sessionTag, regfields)
                Else
                    Me.Connection.WriteLogStream("Calling SoapClient.UpdateContainer; Username: " & username & " Fields: " & regfields)
                    soapResponse = soapPort.UpdateContainer(UCase(username), UCase(password), regfields)
                End If
                Me.Connection.WriteLogStream("Return From SoapClient: " & soapResponse)
                statusNode.InnerText = soapResponse

            End If

            Me.Connection.WriteLogStream("==>> ENINVRegistration.ENSubmitFT:  Function DoCommand Exiting Normal.")
            ' Returned as the command's response. Its InnerText is the text that the client checks
            ' against its length limits.
            Return statusNode
        Catch ex As Exception
            Me.Connection.WriteLogStream("==>> ENINVRegistration.ENSubmitFT:  Function DoCommand Exiting Error.")
            ' Errors are logged, then rethrown.
            Throw ex
        End Try

    End Function
End Class
