' Loads a stored XML configuration element (mConfigXml) into this properties form. Flags and
' option groups come from named attributes. Three grids are first filled with the section type's
' field and configuration names, then ticked where attributes refer to them.
' FillConfigurationProperties drives the load and calls FillGridWithNames, FillPropertiesList and
' FillPropertiesListForBatchUpdate before each matching loop, so every grid holds its rows before
' it is matched. Two radio-group handlers enable or disable dependent controls as options change,
' including while the load itself sets them.
Imports LanveTec.ENFramework
Imports LanveTec.ENStandard
Imports System.Linq
Imports System.Xml

Partial Friend Class frmServiceRequestsProperties
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads each recognised attribute of mConfigXml into the form's controls. NonNullString turns
    ''' a missing attribute into an empty string, so an absent flag gives an unchecked box and an
    ''' absent option leaves its radio group as it was.
    ''' </summary>
    Private Sub FillConfigurationProperties()

        Dim i, j, lc, lp As Integer
        Dim prop, value, regtype, regmethod, credopt As String
        Dim attribute As XmlAttribute
        With mConfigXml


            ' The attribute count is taken once and bounds the inner grid-matching loop below.
            lc = .Attributes.Count

            ' A flag must be exactly "True", case-sensitive; "true", "1" or an absent attribute
            ' all give Unchecked.
            If NonNullString(.GetAttribute("UpdateBatch")) = "True" Then
                ChkUpdateBatch.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                ChkUpdateBatch.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            If NonNullString(.GetAttribute("RegisterStructure")) = "True" Then
                ChkRegisterStructure.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                ChkRegisterStructure.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            ' The PrintBarcode attribute drives ChkCreateCompound.
            If NonNullString(.GetAttribute("PrintBarcode")) = "True" Then
                ChkCreateCompound.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                ChkCreateCompound.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            ' Setting an OptRegType button raises OptRegType_CheckedChanged. Choosing "RegTemp"
            ' there forces OptRegMethod item 0 and disables the registration frame, which is why
            ' reg_method is read only after this block: a stored method still replaces that forced
            ' choice.
            regtype = NonNullString(.GetAttribute("reg_type"))
            If regtype <> "" Then
                Select Case regtype
                    Case "RegPerm"
                        OptRegType.Item(0).Checked = True
                    Case "RegTemp"
                        OptRegType.Item(1).Checked = True
                End Select
            End If

            regmethod = NonNullString(.GetAttribute("reg_method"))
            If regmethod <> "" Then
                ' A value outside these cases leaves the radio group untouched. "Prompt" maps to
                ' item 6, not item 4.
                Select Case regmethod
                    Case "UniqueDeleteTemp"
                        OptRegMethod.Item(0).Checked = True
                    Case "Unique"
                        OptRegMethod.Item(1).Checked = True
                    Case "Override"
                        OptRegMethod.Item(2).Checked = True
                    Case "NewBatch"
                        OptRegMethod.Item(3).Checked = True
                    Case "Prompt"
                        OptRegMethod.Item(6).Checked = True
                End Select
            End If

            cbRegFormPropList.Text = NonNullString(mConfigXml.GetAttribute("reg_form_proplist"))
            CbRegFormPropListTempIDProperty.Text = NonNullString(mConfigXml.GetAttribute("reg_form_proplist_tempid_prop"))
            cbRegFormPropListRegNumberProperty.Text = NonNullString(mConfigXml.GetAttribute("reg_form_proplist_regnumber_prop"))
            cbRegFormPropListBatchNumberProperty.Text = NonNullString(mConfigXml.GetAttribute("reg_form_proplist_batchnumber_prop"))

            ' Username and password are loaded only for "SetInConfig". Checking that button makes
            ' OptCredentials_CheckedChanged enable those boxes; the other two choices disable them
            ' and leave them as they were.
            credopt = NonNullString(.GetAttribute("credentials_opt"))
            If credopt <> "" Then
                Select Case credopt
                    Case "SetInConfig"
                        OptCredentials.Item(0).Checked = True
                        TxtUsername.Text = NonNullString(.GetAttribute("username"))
                        txtPassword.Text = NonNullString(.GetAttribute("password"))
                    Case "ELNCredentials"
                        OptCredentials.Item(1).Checked = True
                    Case "Prompt"
                        OptCredentials.Item(2).Checked = True
                End Select
            End If
            txtWSDL.Text = NonNullString(.GetAttribute("wsdl_path"))
            txtCOWSAppServerName.Text = NonNullString(mConfigXml.GetAttribute("cows_app_server_name"))

            txtMessage.Text = NonNullString(mConfigXml.GetAttribute("UpdateBatchMessage"))

            ' Unlike the flags above, this setting is stored as "1" rather than "True".
            If NonNullString(mConfigXml.GetAttribute("UpdateBatchPrompt")) = "1" Then
                ChkPromptForMessage.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                ChkPromptForMessage.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If

            txtStateName.Text = NonNullString(mConfigXml.GetAttribute("ChangeStateName"))
            txtGroupName.Text = NonNullString(mConfigXml.GetAttribute("UserGroup"))

            ' Rows must exist before the matching loop. FillGridWithNames writes the display name
            ' to column 1 and the encoded key to column 4, and column 4 is what the attribute
            ' names are compared with.
            Call FillGridWithNames()

            ' Each row is compared with each attribute. For attributes prefixed property_,
            ' message_ or regexpr_, the prefix is removed and the rest is compared with column 4.
            ' A match ticks column 0, and message_ and regexpr_ values also go into columns 2 and
            ' 3. Replace removes the substring wherever it occurs. A name carrying a different
            ' prefix stays whole, so it matches only a row key equal to the full attribute name.
            For i = 0 To DataGridView1.RowCount - 1

                For j = 0 To lc - 1
                    value = NonNullString(.Attributes.Item(j).Value)

                    prop = NonNullString(.Attributes.Item(j).Name)
                    ' Empty-valued attributes are skipped, so a property_ attribute with no value
                    ' leaves its row unticked.
                    If Len(value) > 0 Then
                        If (Microsoft.VisualBasic.Left(prop, 9) = "property_") Or (Microsoft.VisualBasic.Left(prop, 8) = "message_") Or (Microsoft.VisualBasic.Left(prop, 8) = "regexpr_") Then
                            If DataGridView1.Rows(i).Cells(4).Value = Replace(.Attributes.Item(j).Name, "property_", "") Then


                                DataGridView1.Rows(i).Cells(0).Value = True

                            End If
                            If DataGridView1.Rows(i).Cells(4).Value = Replace(.Attributes.Item(j).Name, "message_", "") Then


                                DataGridView1.Rows(i).Cells(2).Value = NonNullString(.Attributes.Item(j).Value)
                                DataGridView1.Rows(i).Cells(0).Value = True

                            End If
                            If DataGridView1.Rows(i).Cells(4).Value = Replace(.Attributes.Item(j).Name, "regexpr_", "") Then


                                DataGridView1.Rows(i).Cells(3).Value = NonNullString(.Attributes.Item(j).Value)
                                DataGridView1.Rows(i).Cells(0).Value = True

                            End If
                        End If
                    End If
                Next
            Next

            ' FillPropertiesList supplies DataGridView2's rows. With no section type the grid
            ' stays empty, lp is 0 and the tick loop is skipped.
            Call FillPropertiesList()

            lp = DataGridView2.Rows.Count
            If lp > 0 Then
                For Each attribute In .Attributes

                    ' Any attribute named Form_Property… holds a row name in its value, and only
                    ' the first row whose column 1 equals it is ticked. Names starting
                    ' "BatchUpdate_Form_Property" do not start with "Form_Property", so they are
                    ' not picked up here.
                    If (Microsoft.VisualBasic.Left(attribute.Name, 13) = "Form_Property") Then
                        For j = 0 To lp - 1
                            If DataGridView2.Rows(j).Cells(1).Value = attribute.Value Then
                                DataGridView2.Rows(j).Cells(0).Value = True
                                Exit For
                            End If
                        Next
                    End If

                Next
            End If
            ' DataGridView3 uses the same matching, with the "BatchUpdate_Form_Property" prefix.
            Call FillPropertiesListForBatchUpdate()

            lp = DataGridView3.Rows.Count
            If lp > 0 Then
                For Each attribute In .Attributes
                    If (Microsoft.VisualBasic.Left(attribute.Name, 25) = "BatchUpdate_Form_Property") Then
                        For j = 0 To lp - 1
                            If DataGridView3.Rows(j).Cells(1).Value = attribute.Value Then
                                DataGridView3.Rows(j).Cells(0).Value = True
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills DataGridView1 with one row per configuration of each PropertyListField, in field
    ''' order. Existing rows are reused by index i and overwritten, and rows are added only when the
    ''' grid is shorter. A second call therefore adds no duplicates, but it keeps any surplus rows
    ''' left from a longer earlier list.
    ''' </summary>
    Private Sub FillGridWithNames()


        Dim i As Integer
        Dim tmpstr As String

        If mSectionType Is Nothing Then
            Exit Sub
        End If
        i = 0

        For Each f As IField In mSectionType.Fields
            ' A field whose tag is not a PropertyListField, or which has no configurations, adds
            ' no row.
            If TypeOf (f.Tag) Is Grid.PropertyListField Then
                Dim pf As Grid.PropertyListField = CType(f.Tag, Grid.PropertyListField)
                If pf Is Nothing OrElse pf.Configurations.Count <= 0 Then
                Else
                    For Each Config As Grid.PropertyConfiguration In pf.Configurations
                        With DataGridView1
                            If .RowCount <= i Then
                                .Rows.Add()
                            End If

                            .Rows(i).Cells(1).Value = f.Name & "." & Config.Name

                            ' Column 4 holds the key that FillConfigurationProperties compares
                            ' with attribute names. Each listed punctuation character and each
                            ' space becomes a token. Example: "Sample.Mass (g)" becomes
                            ' "Sample__Period__Mass__Space____LeftParen__g__RightParen__". The
                            ' tokens contain only letters and underscores, and no later Replace
                            ' touches those, so the order of the steps does not change the result.
                            tmpstr = f.Name & "." & Config.Name
                            tmpstr = Replace(tmpstr, "!", "__Exclamation__")
                            tmpstr = Replace(tmpstr, "@", "__At__")
                            tmpstr = Replace(tmpstr, "#", "__Pound__")
                            tmpstr = Replace(tmpstr, "$", "__Dollar__")
                            tmpstr = Replace(tmpstr, "%", "__Percent__")
                            tmpstr = Replace(tmpstr, "^", "__Carrot__")
                            tmpstr = Replace(tmpstr, "&", "__Ampersand__")
                            tmpstr = Replace(tmpstr, "*", "__Star__")
                            tmpstr = Replace(tmpstr, "(", "__LeftParen__")
                            tmpstr = Replace(tmpstr, ")", "__RightParen__")
                            tmpstr = Replace(tmpstr, "-", "__Minus__")
                            tmpstr = Replace(tmpstr, "+", "__Plus__")
                            tmpstr = Replace(tmpstr, "=", "__Equal__")
                            tmpstr = Replace(tmpstr, "|", "__Pipe__")
                            tmpstr = Replace(tmpstr, "\", "__BarchSlash__")
                            tmpstr = Replace(tmpstr, ".", "__Period__")
                            tmpstr = Replace(tmpstr, ",", "__Comma__")
                            tmpstr = Replace(tmpstr, "/", "__ForwardSlash__")
                            tmpstr = Replace(tmpstr, "?", "__QuestionMark__")
                            tmpstr = Replace(tmpstr, "<", "__LessThan__")
                            tmpstr = Replace(tmpstr, ">", "__GreaterThan__")
                            tmpstr = Replace(tmpstr, ":", "__Colon__")
                            tmpstr = Replace(tmpstr, ";", "__SemiColon__")
                            tmpstr = Replace(tmpstr, " ", "__Space__")

                            .Rows(i).Cells(4).Value = tmpstr

                        End With
                        i += 1
                    Next
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set, and the
    ''' eventSender.Checked test keeps only the newly checked one. Only item 0 ("SetInConfig" during
    ''' the load) enables the username and password boxes and their labels.
    ''' </summary>
    Private Sub OptCredentials_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptCredentials.CheckedChanged
        If eventSender.Checked Then

            If OptCredentials.Item(0).Checked = True Then
                TxtUsername.Enabled = True
                txtPassword.Enabled = True
                lblUsername.Enabled = True
                lblPassword.Enabled = True
            Else
                TxtUsername.Enabled = False
                txtPassword.Enabled = False
                lblUsername.Enabled = False
                lblPassword.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Item 1 ("RegTemp") disables the registration-method frame, selects item 0
    ''' ("UniqueDeleteTemp") and clears items 1, 2, 3 and 6. Item 0 ("RegPerm") re-enables the frame
    ''' and leaves the method unchanged.
    ''' </summary>
    Private Sub OptRegType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptRegType.CheckedChanged

        If eventSender.Checked Then

            Dim Index As Short = OptRegType.GetIndex(eventSender)

            If Index = 1 Then
                Me.FrameRegistrationOptions.Enabled = False
                OptRegMethod.Item(0).Checked = True
                OptRegMethod.Item(1).Checked = False
                OptRegMethod.Item(2).Checked = False
                OptRegMethod.Item(3).Checked = False
                OptRegMethod.Item(6).Checked = False
            ElseIf Index = 0 Then
                Me.FrameRegistrationOptions.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends one DataGridView2 row per configuration of each PropertyListField and TableField,
    ''' and one row per StyledTextField. Column 1 holds the name that Form_Property values are
    ''' matched against. Rows are appended, never reused, so each call adds a full new set after any
    ''' existing rows.
    ''' </summary>
    Private Sub FillPropertiesList()

        If mSectionType Is Nothing Then
            Exit Sub
        End If

        For Each f As IField In mSectionType.Fields
            If TypeOf (f.Tag) Is Grid.PropertyListField Then
                Dim pf As Grid.PropertyListField = CType(f.Tag, Grid.PropertyListField)
                If pf Is Nothing OrElse pf.Configurations.Count <= 0 Then
                Else
                    For Each Config As Grid.PropertyConfiguration In pf.Configurations

                        DataGridView2.Rows.Add()
                        DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(1).Value = f.Name & "." & Config.Name

                    Next
                End If

            End If

            If TypeOf (f.Tag) Is Grid.TableField Then
                Dim pf As Grid.TableField = CType(f.Tag, Grid.TableField)
                If pf Is Nothing OrElse pf.Configurations.Count <= 0 Then
                Else
                    For Each Config As Grid.PropertyConfiguration In pf.Configurations

                        DataGridView2.Rows.Add()
                        DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(1).Value = f.Name & "." & Config.Name

                    Next
                End If

            End If

            ' Styled text fields are listed by field name alone, with no ".Config" suffix.
            If TypeOf (f.Tag) Is Text.StyledTextField Then

                DataGridView2.Rows.Add()
                DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(1).Value = f.Name

            End If

        Next

    End Sub
    ''' <summary>
    ''' Follows the same row rules as FillPropertiesList, but writes into DataGridView3 for the
    ''' BatchUpdate_Form_Property attributes. It also appends on every call.
    ''' </summary>
    Private Sub FillPropertiesListForBatchUpdate()

        If mSectionType Is Nothing Then
            Exit Sub
        End If

        For Each f As IField In mSectionType.Fields
            If TypeOf (f.Tag) Is Grid.PropertyListField Then
                Dim pf As Grid.PropertyListField = CType(f.Tag, Grid.PropertyListField)
                If pf Is Nothing OrElse pf.Configurations.Count <= 0 Then
                Else
                    For Each Config As Grid.PropertyConfiguration In pf.Configurations

                        DataGridView3.Rows.Add()
                        DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(1).Value = f.Name & "." & Config.Name

                    Next
                End If

            End If

            If TypeOf (f.Tag) Is Grid.TableField Then
                Dim pf As Grid.TableField = CType(f.Tag, Grid.TableField)
                If pf Is Nothing OrElse pf.Configurations.Count <= 0 Then
                Else
                    For Each Config As Grid.PropertyConfiguration In pf.Configurations

                        DataGridView3.Rows.Add()
                        DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(1).Value = f.Name & "." & Config.Name

                    Next
                End If
            End If
            If TypeOf (f.Tag) Is Text.StyledTextField Then

                DataGridView3.Rows.Add()
                DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(1).Value = f.Name

            End If
        Next


    End Sub

    ''' <summary>
    ''' Fills column 2 of DataGridView2 from a paired attribute. The suffix after "Form_Property" is
    ''' kept and prefixed with "Temp_Strucs_Field". For example, Form_Property3="Sample.Mass" puts
    ''' the value of Temp_Strucs_Field3 into the row named "Sample.Mass". DataGridView2 must already
    ''' be filled, and a missing paired attribute gives an empty cell.
    ''' </summary>
    Private Sub FillMoreConfigurationProperties()
        Dim j, lp As Integer
        Dim attribute As XmlAttribute

        With mConfigXml

            If .Attributes.Count > 0 Then

                lp = DataGridView2.Rows.Count
                For Each attribute In .Attributes
                    If (Microsoft.VisualBasic.Left(attribute.Name, 13) = "Form_Property") Then
                        For j = 0 To lp - 1
                            If DataGridView2.Rows(j).Cells(1).Value = attribute.Value Then
                                DataGridView2.Rows(j).Cells(2).Value = NonNullString(.GetAttribute("Temp_Strucs_Field" & attribute.Name.Substring(13)))
                                Exit For
                            End If

                        Next
                    End If
                Next
            End If

        End With

    End Sub

    ''' <summary>
    ''' Mirrors FillMoreConfigurationProperties for DataGridView3, but reads ConfigXml rather than
    ''' mConfigXml. For example, BatchUpdate_Form_Property2 pairs with Batch_Field2, whose value
    ''' goes into column 2 of the row named by the first attribute's value.
    ''' </summary>
    Private Sub FillMoreConfigurationPropertiesForBatch()
        Dim j, lp As Integer
        Dim attribute As XmlAttribute

        With ConfigXml

            If .Attributes.Count > 0 Then

                lp = DataGridView3.Rows.Count
                For Each attribute In .Attributes
                    If (Microsoft.VisualBasic.Left(attribute.Name, 25) = "BatchUpdate_Form_Property") Then
                        For j = 0 To lp - 1
                            If DataGridView3.Rows(j).Cells(1).Value = attribute.Value Then
                                DataGridView3.Rows(j).Cells(2).Value = NonNullString(.GetAttribute("Batch_Field" & attribute.Name.Substring(25)))
                                Exit For
                            End If

                        Next
                    End If
                Next
            End If

        End With

    End Sub

End Class
