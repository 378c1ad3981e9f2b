Partial Class frmServiceRequestsProperties
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me._tabMain_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.FrameRegistrationOptions = New System.Windows.Forms.GroupBox()
        Me._OptRegMethod_6 = New System.Windows.Forms.RadioButton()
        Me._OptRegMethod_3 = New System.Windows.Forms.RadioButton()
        Me._OptRegMethod_2 = New System.Windows.Forms.RadioButton()
        Me._OptRegMethod_1 = New System.Windows.Forms.RadioButton()
        Me._OptRegMethod_0 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._OptRegType_1 = New System.Windows.Forms.RadioButton()
        Me._OptRegType_0 = New System.Windows.Forms.RadioButton()
        Me.Frame10 = New System.Windows.Forms.GroupBox()
        Me.ChkCreateCompound = New System.Windows.Forms.CheckBox()
        Me.ChkRegisterStructure = New System.Windows.Forms.CheckBox()
        Me.ChkUpdateBatch = New System.Windows.Forms.CheckBox()
        Me._tabMain_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.cbRegFormPropListBatchNumberProperty = New System.Windows.Forms.ComboBox()
        Me.cbRegFormPropListRegNumberProperty = New System.Windows.Forms.ComboBox()
        Me.CbRegFormPropListTempIDProperty = New System.Windows.Forms.ComboBox()
        Me.cbRegFormPropList = New System.Windows.Forms.ComboBox()
        Me._Label2_4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._Label2_3 = New System.Windows.Forms.Label()
        Me._Label2_2 = New System.Windows.Forms.Label()
        Me._Label2_1 = New System.Windows.Forms.Label()
        Me._Label2_5 = New System.Windows.Forms.Label()
        Me._tabMain_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.txtWSDL = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me._OptCredentials_0 = New System.Windows.Forms.RadioButton()
        Me._OptCredentials_1 = New System.Windows.Forms.RadioButton()
        Me._OptCredentials_2 = New System.Windows.Forms.RadioButton()
        Me.TxtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtCOWSAppServerName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._tabMain_TabPage3 = New System.Windows.Forms.TabPage()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ValidateColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Message = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegularExp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Temp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Label2_0 = New System.Windows.Forms.Label()
        Me._tabMain_TabPage4 = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Mapped = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PropertyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MappedField = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.lblSelectProps = New System.Windows.Forms.Label()
        Me._tabMain_TabPage5 = New System.Windows.Forms.TabPage()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.ChkPromptForMessage = New System.Windows.Forms.CheckBox()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me._Label2_6 = New System.Windows.Forms.Label()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.txtStateName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me._Label2_7 = New System.Windows.Forms.Label()
        Me.Frame11 = New System.Windows.Forms.GroupBox()
        Me.txtGroupName = New System.Windows.Forms.TextBox()
        Me._Label2_8 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me._tabMain_TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblCheckServiceRequestCollections = New System.Windows.Forms.Label()
        Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OptCredentials = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.OptRegMethod = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.OptRegType = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.tabMain.SuspendLayout()
        Me._tabMain_TabPage0.SuspendLayout()
        Me.FrameRegistrationOptions.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me._tabMain_TabPage1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me._tabMain_TabPage2.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me._tabMain_TabPage3.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabMain_TabPage4.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabMain_TabPage5.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me._tabMain_TabPage6.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRegMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OptRegType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(661, 530)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(61, 27)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(593, 530)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(61, 27)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me._tabMain_TabPage0)
        Me.tabMain.Controls.Add(Me._tabMain_TabPage1)
        Me.tabMain.Controls.Add(Me._tabMain_TabPage2)
        Me.tabMain.Controls.Add(Me._tabMain_TabPage3)
        Me.tabMain.Controls.Add(Me._tabMain_TabPage4)
        Me.tabMain.Controls.Add(Me._tabMain_TabPage5)
        Me.tabMain.Controls.Add(Me._tabMain_TabPage6)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.ItemSize = New System.Drawing.Size(42, 14)
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(734, 524)
        Me.tabMain.TabIndex = 2
        '
        '_tabMain_TabPage0
        '
        Me._tabMain_TabPage0.Controls.Add(Me.Label17)
        Me._tabMain_TabPage0.Controls.Add(Me.FrameRegistrationOptions)
        Me._tabMain_TabPage0.Controls.Add(Me.Frame1)
        Me._tabMain_TabPage0.Controls.Add(Me.Frame10)
        Me._tabMain_TabPage0.Location = New System.Drawing.Point(4, 32)
        Me._tabMain_TabPage0.Name = "_tabMain_TabPage0"
        Me._tabMain_TabPage0.Size = New System.Drawing.Size(726, 488)
        Me._tabMain_TabPage0.TabIndex = 0
        Me._tabMain_TabPage0.Text = "Inventory Options"
        Me._tabMain_TabPage0.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(13, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(449, 22)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = " Please select the functionality you would like enabled in the formtool"
        '
        'FrameRegistrationOptions
        '
        Me.FrameRegistrationOptions.BackColor = System.Drawing.SystemColors.Control
        Me.FrameRegistrationOptions.Controls.Add(Me._OptRegMethod_6)
        Me.FrameRegistrationOptions.Controls.Add(Me._OptRegMethod_3)
        Me.FrameRegistrationOptions.Controls.Add(Me._OptRegMethod_2)
        Me.FrameRegistrationOptions.Controls.Add(Me._OptRegMethod_1)
        Me.FrameRegistrationOptions.Controls.Add(Me._OptRegMethod_0)
        Me.FrameRegistrationOptions.Controls.Add(Me.Label7)
        Me.FrameRegistrationOptions.Controls.Add(Me.Label6)
        Me.FrameRegistrationOptions.Controls.Add(Me.Label8)
        Me.FrameRegistrationOptions.Controls.Add(Me.Label9)
        Me.FrameRegistrationOptions.Controls.Add(Me.Label10)
        Me.FrameRegistrationOptions.Enabled = False
        Me.FrameRegistrationOptions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameRegistrationOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameRegistrationOptions.Location = New System.Drawing.Point(16, 201)
        Me.FrameRegistrationOptions.Name = "FrameRegistrationOptions"
        Me.FrameRegistrationOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameRegistrationOptions.Size = New System.Drawing.Size(696, 278)
        Me.FrameRegistrationOptions.TabIndex = 4
        Me.FrameRegistrationOptions.TabStop = False
        Me.FrameRegistrationOptions.Text = "Regisration Options"
        Me.FrameRegistrationOptions.Visible = False
        '
        '_OptRegMethod_6
        '
        Me._OptRegMethod_6.AutoSize = True
        Me._OptRegMethod_6.BackColor = System.Drawing.SystemColors.Control
        Me._OptRegMethod_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRegMethod_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRegMethod_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptRegMethod.SetIndex(Me._OptRegMethod_6, CType(6, Short))
        Me._OptRegMethod_6.Location = New System.Drawing.Point(15, 228)
        Me._OptRegMethod_6.Name = "_OptRegMethod_6"
        Me._OptRegMethod_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRegMethod_6.Size = New System.Drawing.Size(84, 18)
        Me._OptRegMethod_6.TabIndex = 9
        Me._OptRegMethod_6.TabStop = True
        Me._OptRegMethod_6.Text = "User Prompt"
        Me._OptRegMethod_6.UseVisualStyleBackColor = False
        '
        '_OptRegMethod_3
        '
        Me._OptRegMethod_3.AutoSize = True
        Me._OptRegMethod_3.BackColor = System.Drawing.SystemColors.Control
        Me._OptRegMethod_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRegMethod_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRegMethod_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptRegMethod.SetIndex(Me._OptRegMethod_3, CType(3, Short))
        Me._OptRegMethod_3.Location = New System.Drawing.Point(15, 179)
        Me._OptRegMethod_3.Name = "_OptRegMethod_3"
        Me._OptRegMethod_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRegMethod_3.Size = New System.Drawing.Size(79, 18)
        Me._OptRegMethod_3.TabIndex = 8
        Me._OptRegMethod_3.TabStop = True
        Me._OptRegMethod_3.Text = "New Batch"
        Me._OptRegMethod_3.UseVisualStyleBackColor = False
        '
        '_OptRegMethod_2
        '
        Me._OptRegMethod_2.AutoSize = True
        Me._OptRegMethod_2.BackColor = System.Drawing.SystemColors.Control
        Me._OptRegMethod_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRegMethod_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRegMethod_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptRegMethod.SetIndex(Me._OptRegMethod_2, CType(2, Short))
        Me._OptRegMethod_2.Location = New System.Drawing.Point(15, 130)
        Me._OptRegMethod_2.Name = "_OptRegMethod_2"
        Me._OptRegMethod_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRegMethod_2.Size = New System.Drawing.Size(67, 18)
        Me._OptRegMethod_2.TabIndex = 7
        Me._OptRegMethod_2.TabStop = True
        Me._OptRegMethod_2.Text = "Override"
        Me._OptRegMethod_2.UseVisualStyleBackColor = False
        '
        '_OptRegMethod_1
        '
        Me._OptRegMethod_1.AutoSize = True
        Me._OptRegMethod_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptRegMethod_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRegMethod_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRegMethod_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptRegMethod.SetIndex(Me._OptRegMethod_1, CType(1, Short))
        Me._OptRegMethod_1.Location = New System.Drawing.Point(15, 74)
        Me._OptRegMethod_1.Name = "_OptRegMethod_1"
        Me._OptRegMethod_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRegMethod_1.Size = New System.Drawing.Size(61, 18)
        Me._OptRegMethod_1.TabIndex = 6
        Me._OptRegMethod_1.TabStop = True
        Me._OptRegMethod_1.Text = "Unique "
        Me._OptRegMethod_1.UseVisualStyleBackColor = False
        '
        '_OptRegMethod_0
        '
        Me._OptRegMethod_0.AutoSize = True
        Me._OptRegMethod_0.BackColor = System.Drawing.SystemColors.Control
        Me._OptRegMethod_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRegMethod_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRegMethod_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptRegMethod.SetIndex(Me._OptRegMethod_0, CType(0, Short))
        Me._OptRegMethod_0.Location = New System.Drawing.Point(15, 19)
        Me._OptRegMethod_0.Name = "_OptRegMethod_0"
        Me._OptRegMethod_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRegMethod_0.Size = New System.Drawing.Size(120, 18)
        Me._OptRegMethod_0.TabIndex = 5
        Me._OptRegMethod_0.TabStop = True
        Me._OptRegMethod_0.Text = "Unique Delete Temp"
        Me._OptRegMethod_0.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(31, 249)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(636, 25)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Returns duplicate_ids and temp_compound_id from user decision on duplicates"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(31, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(636, 25)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Add a batch to existing compound."
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(31, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(636, 25)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Adds a new compound even if dups are found. Not recommended."
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(31, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(636, 41)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Two step operation. The compound is first added to temp table, then a duplicate c" & _
    "hecking is performed. Adds to permanent table only if no duplicates are found bu" & _
    "t does not remove from temp table."
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(31, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(636, 41)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Two step operation. The compound is first added to temp table, then a duplicate c" & _
    "hecking is performed. Adds to permanent table only if no duplicates are found an" & _
    "d removes from temp table."
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._OptRegType_1)
        Me.Frame1.Controls.Add(Me._OptRegType_0)
        Me.Frame1.Enabled = False
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 126)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(696, 69)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Registration Type"
        Me.Frame1.Visible = False
        '
        '_OptRegType_1
        '
        Me._OptRegType_1.AutoSize = True
        Me._OptRegType_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptRegType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRegType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRegType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptRegType.SetIndex(Me._OptRegType_1, CType(1, Short))
        Me._OptRegType_1.Location = New System.Drawing.Point(15, 43)
        Me._OptRegType_1.Name = "_OptRegType_1"
        Me._OptRegType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRegType_1.Size = New System.Drawing.Size(73, 18)
        Me._OptRegType_1.TabIndex = 48
        Me._OptRegType_1.TabStop = True
        Me._OptRegType_1.Text = "Reg Temp"
        Me._OptRegType_1.UseVisualStyleBackColor = False
        '
        '_OptRegType_0
        '
        Me._OptRegType_0.AutoSize = True
        Me._OptRegType_0.BackColor = System.Drawing.SystemColors.Control
        Me._OptRegType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptRegType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptRegType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptRegType.SetIndex(Me._OptRegType_0, CType(0, Short))
        Me._OptRegType_0.Location = New System.Drawing.Point(15, 19)
        Me._OptRegType_0.Name = "_OptRegType_0"
        Me._OptRegType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptRegType_0.Size = New System.Drawing.Size(71, 18)
        Me._OptRegType_0.TabIndex = 47
        Me._OptRegType_0.TabStop = True
        Me._OptRegType_0.Text = "Reg Perm"
        Me._OptRegType_0.UseVisualStyleBackColor = False
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.ChkCreateCompound)
        Me.Frame10.Controls.Add(Me.ChkRegisterStructure)
        Me.Frame10.Controls.Add(Me.ChkUpdateBatch)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(16, 25)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(696, 95)
        Me.Frame10.TabIndex = 76
        Me.Frame10.TabStop = False
        '
        'ChkCreateCompound
        '
        Me.ChkCreateCompound.AutoSize = True
        Me.ChkCreateCompound.BackColor = System.Drawing.SystemColors.Control
        Me.ChkCreateCompound.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkCreateCompound.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkCreateCompound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkCreateCompound.Location = New System.Drawing.Point(15, 65)
        Me.ChkCreateCompound.Name = "ChkCreateCompound"
        Me.ChkCreateCompound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkCreateCompound.Size = New System.Drawing.Size(97, 18)
        Me.ChkCreateCompound.TabIndex = 84
        Me.ChkCreateCompound.Text = "Print Barcode: "
        Me.ChkCreateCompound.UseVisualStyleBackColor = False
        '
        'ChkRegisterStructure
        '
        Me.ChkRegisterStructure.AutoSize = True
        Me.ChkRegisterStructure.BackColor = System.Drawing.SystemColors.Control
        Me.ChkRegisterStructure.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkRegisterStructure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRegisterStructure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkRegisterStructure.Location = New System.Drawing.Point(15, 41)
        Me.ChkRegisterStructure.Name = "ChkRegisterStructure"
        Me.ChkRegisterStructure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkRegisterStructure.Size = New System.Drawing.Size(658, 18)
        Me.ChkRegisterStructure.TabIndex = 78
        Me.ChkRegisterStructure.Text = "Create Container:  (Fill out Inventory Options, Return Values, WebService Option" & _
    "s, Inventory Validation, and  Mapping for Inventory)"
        Me.ChkRegisterStructure.UseVisualStyleBackColor = False
        '
        'ChkUpdateBatch
        '
        Me.ChkUpdateBatch.AutoSize = True
        Me.ChkUpdateBatch.BackColor = System.Drawing.SystemColors.Control
        Me.ChkUpdateBatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkUpdateBatch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUpdateBatch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkUpdateBatch.Location = New System.Drawing.Point(15, 17)
        Me.ChkUpdateBatch.Name = "ChkUpdateBatch"
        Me.ChkUpdateBatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkUpdateBatch.Size = New System.Drawing.Size(686, 18)
        Me.ChkUpdateBatch.TabIndex = 77
        Me.ChkUpdateBatch.Text = "Update Container:  (Fill out Inventory Options, Return Values, Web Service Option" & _
    "s, Update Container, and Mapping for Update Container)"
        Me.ChkUpdateBatch.UseVisualStyleBackColor = False
        '
        '_tabMain_TabPage1
        '
        Me._tabMain_TabPage1.Controls.Add(Me.Frame7)
        Me._tabMain_TabPage1.Location = New System.Drawing.Point(4, 32)
        Me._tabMain_TabPage1.Name = "_tabMain_TabPage1"
        Me._tabMain_TabPage1.Size = New System.Drawing.Size(726, 488)
        Me._tabMain_TabPage1.TabIndex = 1
        Me._tabMain_TabPage1.Text = " Return Values"
        Me._tabMain_TabPage1.UseVisualStyleBackColor = True
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cbRegFormPropListBatchNumberProperty)
        Me.Frame7.Controls.Add(Me.cbRegFormPropListRegNumberProperty)
        Me.Frame7.Controls.Add(Me.CbRegFormPropListTempIDProperty)
        Me.Frame7.Controls.Add(Me.cbRegFormPropList)
        Me.Frame7.Controls.Add(Me._Label2_4)
        Me.Frame7.Controls.Add(Me.Label1)
        Me.Frame7.Controls.Add(Me._Label2_3)
        Me.Frame7.Controls.Add(Me._Label2_2)
        Me.Frame7.Controls.Add(Me._Label2_1)
        Me.Frame7.Controls.Add(Me._Label2_5)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(16, 10)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(696, 179)
        Me.Frame7.TabIndex = 16
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Return Compound/Container Values "
        '
        'cbRegFormPropListBatchNumberProperty
        '
        Me.cbRegFormPropListBatchNumberProperty.BackColor = System.Drawing.SystemColors.Window
        Me.cbRegFormPropListBatchNumberProperty.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRegFormPropListBatchNumberProperty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRegFormPropListBatchNumberProperty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbRegFormPropListBatchNumberProperty.Location = New System.Drawing.Point(142, 143)
        Me.cbRegFormPropListBatchNumberProperty.Name = "cbRegFormPropListBatchNumberProperty"
        Me.cbRegFormPropListBatchNumberProperty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbRegFormPropListBatchNumberProperty.Size = New System.Drawing.Size(209, 22)
        Me.cbRegFormPropListBatchNumberProperty.TabIndex = 20
        '
        'cbRegFormPropListRegNumberProperty
        '
        Me.cbRegFormPropListRegNumberProperty.BackColor = System.Drawing.SystemColors.Window
        Me.cbRegFormPropListRegNumberProperty.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRegFormPropListRegNumberProperty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRegFormPropListRegNumberProperty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbRegFormPropListRegNumberProperty.Location = New System.Drawing.Point(142, 111)
        Me.cbRegFormPropListRegNumberProperty.Name = "cbRegFormPropListRegNumberProperty"
        Me.cbRegFormPropListRegNumberProperty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbRegFormPropListRegNumberProperty.Size = New System.Drawing.Size(209, 22)
        Me.cbRegFormPropListRegNumberProperty.TabIndex = 19
        '
        'CbRegFormPropListTempIDProperty
        '
        Me.CbRegFormPropListTempIDProperty.BackColor = System.Drawing.SystemColors.Window
        Me.CbRegFormPropListTempIDProperty.Cursor = System.Windows.Forms.Cursors.Default
        Me.CbRegFormPropListTempIDProperty.Enabled = False
        Me.CbRegFormPropListTempIDProperty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbRegFormPropListTempIDProperty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CbRegFormPropListTempIDProperty.Location = New System.Drawing.Point(142, 79)
        Me.CbRegFormPropListTempIDProperty.Name = "CbRegFormPropListTempIDProperty"
        Me.CbRegFormPropListTempIDProperty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CbRegFormPropListTempIDProperty.Size = New System.Drawing.Size(209, 22)
        Me.CbRegFormPropListTempIDProperty.TabIndex = 18
        '
        'cbRegFormPropList
        '
        Me.cbRegFormPropList.BackColor = System.Drawing.SystemColors.Window
        Me.cbRegFormPropList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRegFormPropList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRegFormPropList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbRegFormPropList.Location = New System.Drawing.Point(142, 47)
        Me.cbRegFormPropList.Name = "cbRegFormPropList"
        Me.cbRegFormPropList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbRegFormPropList.Size = New System.Drawing.Size(209, 22)
        Me.cbRegFormPropList.TabIndex = 17
        '
        '_Label2_4
        '
        Me._Label2_4.AutoSize = True
        Me._Label2_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_4, CType(4, Short))
        Me._Label2_4.Location = New System.Drawing.Point(94, 82)
        Me._Label2_4.Name = "_Label2_4"
        Me._Label2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_4.Size = New System.Drawing.Size(51, 14)
        Me._Label2_4.TabIndex = 49
        Me._Label2_4.Text = "Temp ID: "
        Me._Label2_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(520, 14)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Select the field and properties where you want Container/Compound values returned" & _
    " to the Inventory form"
        '
        '_Label2_3
        '
        Me._Label2_3.AutoSize = True
        Me._Label2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_3, CType(3, Short))
        Me._Label2_3.Location = New System.Drawing.Point(43, 146)
        Me._Label2_3.Name = "_Label2_3"
        Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_3.Size = New System.Drawing.Size(102, 14)
        Me._Label2_3.TabIndex = 24
        Me._Label2_3.Text = "Container Number : "
        Me._Label2_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label2_2
        '
        Me._Label2_2.AutoSize = True
        Me._Label2_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
        Me._Label2_2.Location = New System.Drawing.Point(41, 114)
        Me._Label2_2.Name = "_Label2_2"
        Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_2.Size = New System.Drawing.Size(104, 14)
        Me._Label2_2.TabIndex = 23
        Me._Label2_2.Text = "Compound Number: "
        Me._Label2_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label2_1
        '
        Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
        Me._Label2_1.Location = New System.Drawing.Point(88, 114)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(57, 17)
        Me._Label2_1.TabIndex = 22
        Me._Label2_1.Text = "Temp ID: "
        Me._Label2_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label2_5
        '
        Me._Label2_5.AutoSize = True
        Me._Label2_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_5, CType(5, Short))
        Me._Label2_5.Location = New System.Drawing.Point(46, 50)
        Me._Label2_5.Name = "_Label2_5"
        Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_5.Size = New System.Drawing.Size(99, 14)
        Me._Label2_5.TabIndex = 21
        Me._Label2_5.Text = "Property List Field: "
        Me._Label2_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_tabMain_TabPage2
        '
        Me._tabMain_TabPage2.Controls.Add(Me.Frame6)
        Me._tabMain_TabPage2.Controls.Add(Me.Frame4)
        Me._tabMain_TabPage2.Controls.Add(Me.Frame2)
        Me._tabMain_TabPage2.Location = New System.Drawing.Point(4, 32)
        Me._tabMain_TabPage2.Name = "_tabMain_TabPage2"
        Me._tabMain_TabPage2.Size = New System.Drawing.Size(726, 488)
        Me._tabMain_TabPage2.TabIndex = 2
        Me._tabMain_TabPage2.Text = "Web Service Options"
        Me._tabMain_TabPage2.UseVisualStyleBackColor = True
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txtWSDL)
        Me.Frame6.Controls.Add(Me.Label3)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(16, 10)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(696, 50)
        Me.Frame6.TabIndex = 26
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Enter the WSDL Path"
        '
        'txtWSDL
        '
        Me.txtWSDL.AcceptsReturn = True
        Me.txtWSDL.BackColor = System.Drawing.SystemColors.Window
        Me.txtWSDL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWSDL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWSDL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWSDL.Location = New System.Drawing.Point(86, 17)
        Me.txtWSDL.MaxLength = 0
        Me.txtWSDL.Name = "txtWSDL"
        Me.txtWSDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWSDL.Size = New System.Drawing.Size(591, 20)
        Me.txtWSDL.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(64, 14)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "WSDL Path:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me._OptCredentials_0)
        Me.Frame4.Controls.Add(Me._OptCredentials_1)
        Me.Frame4.Controls.Add(Me._OptCredentials_2)
        Me.Frame4.Controls.Add(Me.TxtUsername)
        Me.Frame4.Controls.Add(Me.txtPassword)
        Me.Frame4.Controls.Add(Me.lblUsername)
        Me.Frame4.Controls.Add(Me.lblPassword)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(16, 66)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(696, 106)
        Me.Frame4.TabIndex = 29
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Choose an option to determine the Inventory credentials"
        '
        '_OptCredentials_0
        '
        Me._OptCredentials_0.AutoSize = True
        Me._OptCredentials_0.BackColor = System.Drawing.SystemColors.Control
        Me._OptCredentials_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptCredentials_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptCredentials_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptCredentials.SetIndex(Me._OptCredentials_0, CType(0, Short))
        Me._OptCredentials_0.Location = New System.Drawing.Point(16, 19)
        Me._OptCredentials_0.Name = "_OptCredentials_0"
        Me._OptCredentials_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptCredentials_0.Size = New System.Drawing.Size(124, 18)
        Me._OptCredentials_0.TabIndex = 34
        Me._OptCredentials_0.TabStop = True
        Me._OptCredentials_0.Text = "Set Credentials Here"
        Me._OptCredentials_0.UseVisualStyleBackColor = False
        '
        '_OptCredentials_1
        '
        Me._OptCredentials_1.AutoSize = True
        Me._OptCredentials_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptCredentials_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptCredentials_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptCredentials_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptCredentials.SetIndex(Me._OptCredentials_1, CType(1, Short))
        Me._OptCredentials_1.Location = New System.Drawing.Point(422, 19)
        Me._OptCredentials_1.Name = "_OptCredentials_1"
        Me._OptCredentials_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptCredentials_1.Size = New System.Drawing.Size(148, 18)
        Me._OptCredentials_1.TabIndex = 33
        Me._OptCredentials_1.TabStop = True
        Me._OptCredentials_1.Text = "Use ELN SSO Credentials"
        Me._OptCredentials_1.UseVisualStyleBackColor = False
        '
        '_OptCredentials_2
        '
        Me._OptCredentials_2.AutoSize = True
        Me._OptCredentials_2.BackColor = System.Drawing.SystemColors.Control
        Me._OptCredentials_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptCredentials_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._OptCredentials_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptCredentials.SetIndex(Me._OptCredentials_2, CType(2, Short))
        Me._OptCredentials_2.Location = New System.Drawing.Point(229, 19)
        Me._OptCredentials_2.Name = "_OptCredentials_2"
        Me._OptCredentials_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptCredentials_2.Size = New System.Drawing.Size(171, 18)
        Me._OptCredentials_2.TabIndex = 32
        Me._OptCredentials_2.TabStop = True
        Me._OptCredentials_2.Text = "Prompt once per ELN Session "
        Me._OptCredentials_2.UseVisualStyleBackColor = False
        Me._OptCredentials_2.Visible = False
        '
        'TxtUsername
        '
        Me.TxtUsername.AcceptsReturn = True
        Me.TxtUsername.BackColor = System.Drawing.SystemColors.Window
        Me.TxtUsername.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtUsername.Enabled = False
        Me.TxtUsername.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsername.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtUsername.Location = New System.Drawing.Point(77, 43)
        Me.TxtUsername.MaxLength = 0
        Me.TxtUsername.Name = "TxtUsername"
        Me.TxtUsername.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtUsername.Size = New System.Drawing.Size(129, 20)
        Me.TxtUsername.TabIndex = 31
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Enabled = False
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassword.Location = New System.Drawing.Point(77, 69)
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(129, 20)
        Me.txtPassword.TabIndex = 30
        '
        'lblUsername
        '
        Me.lblUsername.BackColor = System.Drawing.SystemColors.Control
        Me.lblUsername.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUsername.Enabled = False
        Me.lblUsername.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsername.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUsername.Location = New System.Drawing.Point(6, 46)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUsername.Size = New System.Drawing.Size(65, 17)
        Me.lblUsername.TabIndex = 36
        Me.lblUsername.Text = "Username:"
        Me.lblUsername.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassword.Enabled = False
        Me.lblPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPassword.Location = New System.Drawing.Point(14, 72)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassword.Size = New System.Drawing.Size(57, 17)
        Me.lblPassword.TabIndex = 35
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtCOWSAppServerName)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(16, 179)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(696, 52)
        Me.Frame2.TabIndex = 52
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Enter the COWS Application Server Name "
        '
        'txtCOWSAppServerName
        '
        Me.txtCOWSAppServerName.AcceptsReturn = True
        Me.txtCOWSAppServerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCOWSAppServerName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCOWSAppServerName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOWSAppServerName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCOWSAppServerName.Location = New System.Drawing.Point(148, 19)
        Me.txtCOWSAppServerName.MaxLength = 0
        Me.txtCOWSAppServerName.Name = "txtCOWSAppServerName"
        Me.txtCOWSAppServerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCOWSAppServerName.Size = New System.Drawing.Size(529, 20)
        Me.txtCOWSAppServerName.TabIndex = 53
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(13, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(134, 14)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "COWS App. Server Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_tabMain_TabPage3
        '
        Me._tabMain_TabPage3.Controls.Add(Me.Frame3)
        Me._tabMain_TabPage3.Location = New System.Drawing.Point(4, 32)
        Me._tabMain_TabPage3.Name = "_tabMain_TabPage3"
        Me._tabMain_TabPage3.Size = New System.Drawing.Size(726, 488)
        Me._tabMain_TabPage3.TabIndex = 3
        Me._tabMain_TabPage3.Text = "Inventory Validation"
        Me._tabMain_TabPage3.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.DataGridView1)
        Me.Frame3.Controls.Add(Me._Label2_0)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(16, 10)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(696, 465)
        Me.Frame3.TabIndex = 37
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Validate"
        '
        'DataGridView1
        '
        Me.DataGridView1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ValidateColumn, Me.FieldName, Me.Message, Me.RegularExp, Me.Temp})
        Me.DataGridView1.Location = New System.Drawing.Point(19, 56)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(661, 403)
        Me.DataGridView1.TabIndex = 47
        '
        'ValidateColumn
        '
        Me.ValidateColumn.HeaderText = ""
        Me.ValidateColumn.Name = "Validate"
        Me.ValidateColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValidateColumn.ToolTipText = "Validate"
        Me.ValidateColumn.Width = 24
        '
        'FieldName
        '
        Me.FieldName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FieldName.HeaderText = "Database Field Name"
        Me.FieldName.Name = "FieldName"
        Me.FieldName.ReadOnly = True
        Me.FieldName.Width = 216
        '
        'Message
        '
        Me.Message.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Message.HeaderText = "Message"
        Me.Message.Name = "Message"
        Me.Message.Width = 200
        '
        'RegularExp
        '
        Me.RegularExp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RegularExp.HeaderText = "Regular Expression"
        Me.RegularExp.Name = "RegularExp"
        Me.RegularExp.Width = 200
        '
        'Temp
        '
        Me.Temp.HeaderText = ""
        Me.Temp.Name = "Temp"
        Me.Temp.ReadOnly = True
        Me.Temp.Visible = False
        '
        '_Label2_0
        '
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
        Me._Label2_0.Location = New System.Drawing.Point(16, 21)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(664, 32)
        Me._Label2_0.TabIndex = 44
        Me._Label2_0.Text = "Check the property to validate. Enter a short error string to notify the user wh" & _
    "at needs to be corrected.  Enter a regular expression for the property. "
        '
        '_tabMain_TabPage4
        '
        Me._tabMain_TabPage4.Controls.Add(Me.DataGridView2)
        Me._tabMain_TabPage4.Controls.Add(Me.lblSelectProps)
        Me._tabMain_TabPage4.Location = New System.Drawing.Point(4, 32)
        Me._tabMain_TabPage4.Name = "_tabMain_TabPage4"
        Me._tabMain_TabPage4.Size = New System.Drawing.Size(726, 488)
        Me._tabMain_TabPage4.TabIndex = 4
        Me._tabMain_TabPage4.Text = "Mapping for Inventory"
        Me._tabMain_TabPage4.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mapped, Me.PropertyColumn, Me.MappedField})
        Me.DataGridView2.Location = New System.Drawing.Point(19, 27)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(688, 448)
        Me.DataGridView2.TabIndex = 60
        '
        'Mapped
        '
        Me.Mapped.HeaderText = ""
        Me.Mapped.Name = "Mapped"
        Me.Mapped.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mapped.ToolTipText = "Mapped?"
        Me.Mapped.Width = 24
        '
        'PropertyColumn
        '
        Me.PropertyColumn.HeaderText = "Property"
        Me.PropertyColumn.Name = "PropertyColumn"
        Me.PropertyColumn.ReadOnly = True
        Me.PropertyColumn.Width = 360
        '
        'MappedField
        '
        Me.MappedField.HeaderText = "Mapped Field"
        Me.MappedField.Items.AddRange(New Object() {"", "inv_containers.Barcode", "Inv_Barcode_Desc.Barcode_Desc_ID", "inv_containers.Location_ID_FK", "inv_containers.Unit_Of_Meas_ID_FK", "inv_containers.Container_Type_ID_FK", "Inv_Containers.Container_Status_ID_FK", "inv_containers.Qty_Max", "inv_containers.Reg_ID_FK", "inv_containers.Batch_Number_FK", "inv_containers.Qty_Initial", "inv_containers.Qty_Remaining", "inv_containers.Qty_MinStock", "inv_containers.Qty_MaxStock", "inv_containers.Date_Expires", "inv_containers.Compound_ID_FK", "inv_containers.Container_Name", "inv_containers.Container_Description", "inv_containers.Tare_Weight", "inv_containers.Net_Wght", "inv_containers.Final_Wght", "inv_containers.Unit_of_WGHT_ID_FK", "inv_containers.Purity", "inv_containers.Unit_of_Purity_ID_FK", "inv_containers.Concentration", "inv_containers.Density", "inv_containers.Unit_of_CONC_ID_FK", "inv_containers.Unit_of_DENSITY_ID_FK", "inv_containers.Solvent_ID_FK", "inv_containers.Grade", "inv_containers.Container_Comments", "inv_containers.storage_conditions", "inv_containers.handling_procedures", "inv_containers.Supplier_ID_FK", "inv_containers.Supplier_CatNum", "inv_containers.Lot_Num", "inv_containers.Date_Produced", "inv_containers.Date_Ordered", "inv_containers.Date_Received", "inv_containers.Container_Cost", "inv_containers.PO_Number", "inv_containers.PO_Line_Number", "inv_containers.Req_Number", "inv_containers.Owner_ID_FK", "inv_containers.Current_User_ID_FK", "inv_containers.Field_1", "inv_containers.Field_2", "inv_containers.Field_3", "inv_containers.Field_4", "inv_containers.Field_5", "inv_containers.Field_6", "inv_containers.Field_7", "inv_containers.Field_8", "inv_containers.Field_9", "inv_containers.Field_10", "inv_containers.Date_1", "inv_containers.Date_2", "inv_containers.Date_3", "inv_containers.Date_4", "inv_containers.Date_5", "inv_locations.LOCATION_BARCODE", "inv_containers.number_of_copies", "inv_containers.ACX_ID", "inv_containers.CAS", "inv_containers.substance_name"})
        Me.MappedField.Name = "MappedField"
        Me.MappedField.Width = 276
        '
        'lblSelectProps
        '
        Me.lblSelectProps.AutoSize = True
        Me.lblSelectProps.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelectProps.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelectProps.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectProps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelectProps.Location = New System.Drawing.Point(16, 10)
        Me.lblSelectProps.Name = "lblSelectProps"
        Me.lblSelectProps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectProps.Size = New System.Drawing.Size(236, 14)
        Me.lblSelectProps.TabIndex = 51
        Me.lblSelectProps.Text = "Select Properties to Map to Inventory Database:"
        '
        '_tabMain_TabPage5
        '
        Me._tabMain_TabPage5.Controls.Add(Me.Frame8)
        Me._tabMain_TabPage5.Controls.Add(Me.Frame9)
        Me._tabMain_TabPage5.Controls.Add(Me.Frame11)
        Me._tabMain_TabPage5.Location = New System.Drawing.Point(4, 32)
        Me._tabMain_TabPage5.Name = "_tabMain_TabPage5"
        Me._tabMain_TabPage5.Size = New System.Drawing.Size(726, 488)
        Me._tabMain_TabPage5.TabIndex = 5
        Me._tabMain_TabPage5.Text = "Update Container"
        Me._tabMain_TabPage5.UseVisualStyleBackColor = True
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.ChkPromptForMessage)
        Me.Frame8.Controls.Add(Me.txtMessage)
        Me.Frame8.Controls.Add(Me.Label13)
        Me.Frame8.Controls.Add(Me._Label2_6)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(16, 10)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(696, 81)
        Me.Frame8.TabIndex = 67
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Update Container Confirmation"
        '
        'ChkPromptForMessage
        '
        Me.ChkPromptForMessage.BackColor = System.Drawing.SystemColors.Control
        Me.ChkPromptForMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkPromptForMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPromptForMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPromptForMessage.Location = New System.Drawing.Point(25, 26)
        Me.ChkPromptForMessage.Name = "ChkPromptForMessage"
        Me.ChkPromptForMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPromptForMessage.Size = New System.Drawing.Size(17, 17)
        Me.ChkPromptForMessage.TabIndex = 69
        Me.ChkPromptForMessage.Text = "Check1"
        Me.ChkPromptForMessage.UseVisualStyleBackColor = False
        '
        'txtMessage
        '
        Me.txtMessage.AcceptsReturn = True
        Me.txtMessage.BackColor = System.Drawing.SystemColors.Window
        Me.txtMessage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMessage.Location = New System.Drawing.Point(124, 46)
        Me.txtMessage.MaxLength = 0
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMessage.Size = New System.Drawing.Size(301, 20)
        Me.txtMessage.TabIndex = 68
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(48, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(247, 14)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "Ask user to confirm if they want to update batch :"
        '
        '_Label2_6
        '
        Me._Label2_6.AutoSize = True
        Me._Label2_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_6, CType(6, Short))
        Me._Label2_6.Location = New System.Drawing.Point(39, 49)
        Me._Label2_6.Name = "_Label2_6"
        Me._Label2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_6.Size = New System.Drawing.Size(78, 14)
        Me._Label2_6.TabIndex = 70
        Me._Label2_6.Text = "Message Text:"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.txtStateName)
        Me.Frame9.Controls.Add(Me.Label14)
        Me.Frame9.Controls.Add(Me._Label2_7)
        Me.Frame9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(16, 97)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(696, 77)
        Me.Frame9.TabIndex = 72
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Cause Transition"
        '
        'txtStateName
        '
        Me.txtStateName.AcceptsReturn = True
        Me.txtStateName.BackColor = System.Drawing.SystemColors.Window
        Me.txtStateName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStateName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStateName.Location = New System.Drawing.Point(124, 41)
        Me.txtStateName.MaxLength = 0
        Me.txtStateName.Name = "txtStateName"
        Me.txtStateName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStateName.Size = New System.Drawing.Size(301, 20)
        Me.txtStateName.TabIndex = 73
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(24, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(260, 14)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "After updating batch, perform a collection transition :"
        '
        '_Label2_7
        '
        Me._Label2_7.AutoSize = True
        Me._Label2_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_7, CType(7, Short))
        Me._Label2_7.Location = New System.Drawing.Point(30, 44)
        Me._Label2_7.Name = "_Label2_7"
        Me._Label2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_7.Size = New System.Drawing.Size(87, 14)
        Me._Label2_7.TabIndex = 74
        Me._Label2_7.Text = "Transition Name:"
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.txtGroupName)
        Me.Frame11.Controls.Add(Me._Label2_8)
        Me.Frame11.Controls.Add(Me.Label18)
        Me.Frame11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(16, 180)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(696, 82)
        Me.Frame11.TabIndex = 80
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "User Group"
        '
        'txtGroupName
        '
        Me.txtGroupName.AcceptsReturn = True
        Me.txtGroupName.BackColor = System.Drawing.SystemColors.Window
        Me.txtGroupName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGroupName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroupName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGroupName.Location = New System.Drawing.Point(124, 46)
        Me.txtGroupName.MaxLength = 0
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroupName.Size = New System.Drawing.Size(301, 20)
        Me.txtGroupName.TabIndex = 81
        '
        '_Label2_8
        '
        Me._Label2_8.AutoSize = True
        Me._Label2_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.SetIndex(Me._Label2_8, CType(8, Short))
        Me._Label2_8.Location = New System.Drawing.Point(47, 49)
        Me._Label2_8.Name = "_Label2_8"
        Me._Label2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_8.Size = New System.Drawing.Size(70, 14)
        Me._Label2_8.TabIndex = 83
        Me._Label2_8.Text = "Group Name:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(24, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(254, 14)
        Me.Label18.TabIndex = 82
        Me.Label18.Text = "Restrict use of Update Container to users of group:"
        '
        '_tabMain_TabPage6
        '
        Me._tabMain_TabPage6.Controls.Add(Me.DataGridView3)
        Me._tabMain_TabPage6.Controls.Add(Me.Label12)
        Me._tabMain_TabPage6.Location = New System.Drawing.Point(4, 32)
        Me._tabMain_TabPage6.Name = "_tabMain_TabPage6"
        Me._tabMain_TabPage6.Size = New System.Drawing.Size(726, 488)
        Me._tabMain_TabPage6.TabIndex = 6
        Me._tabMain_TabPage6.Text = "Mapping for Update Container"
        Me._tabMain_TabPage6.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewComboBoxColumn1})
        Me.DataGridView3.Location = New System.Drawing.Point(19, 27)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.Size = New System.Drawing.Size(688, 448)
        Me.DataGridView3.TabIndex = 64
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = ""
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.ToolTipText = "Mapped?"
        Me.DataGridViewCheckBoxColumn1.Width = 24
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Property"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 360
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.HeaderText = "Mapped Field"
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"", "Inv_Barcode_Desc.Barcode_Desc_ID", "inv_containers.Location_ID_FK", "inv_containers.Unit_Of_Meas_ID_FK", "inv_containers.Container_Type_ID_FK", "Inv_Containers.Container_Status_ID_FK", "inv_containers.Qty_Max", "inv_containers.Qty_Initial", "inv_containers.Qty_Remaining", "inv_containers.Qty_MinStock", "inv_containers.Qty_MaxStock", "inv_containers.Date_Expires", "inv_containers.Compound_ID_FK", "inv_containers.Container_Name", "inv_containers.Container_Description", "inv_containers.Tare_Weight", "inv_containers.Net_Wght", "inv_containers.Final_Wght", "inv_containers.Unit_of_WGHT_ID_FK", "inv_containers.Purity", "inv_containers.Unit_of_Purity_ID_FK", "inv_containers.Concentration", "inv_containers.Density", "inv_containers.Unit_of_CONC_ID_FK", "inv_containers.Unit_of_DENSITY_ID_FK", "inv_containers.Solvent_ID_FK", "inv_containers.Grade", "inv_containers.Container_Comments", "inv_containers.storage_conditions", "inv_containers.handling_procedures", "inv_containers.Supplier_ID_FK", "inv_containers.Supplier_CatNum", "inv_containers.Lot_Num", "inv_containers.Date_Produced", "inv_containers.Date_Ordered", "inv_containers.Date_Received", "inv_containers.PO_Number", "inv_containers.PO_Line_Number", "inv_containers.Req_Number", "inv_containers.Owner_ID_FK", "inv_containers.Current_User_ID_FK", "inv_containers.Field_1", "inv_containers.Field_2", "inv_containers.Field_3", "inv_containers.Field_4", "inv_containers.Field_5", "inv_containers.Field_6", "inv_containers.Field_7", "inv_containers.Field_8", "inv_containers.Field_9", "inv_containers.Field_10", "inv_containers.Date_1", "inv_containers.Date_2", "inv_containers.Date_3", "inv_containers.Date_4", "inv_containers.Date_5", "inv_locations.LOCATION_BARCODE"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Width = 276
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(236, 14)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "Select Properties to Map to Inventory Database:"
        '
        'lblCheckServiceRequestCollections
        '
        Me.lblCheckServiceRequestCollections.BackColor = System.Drawing.SystemColors.Control
        Me.lblCheckServiceRequestCollections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCheckServiceRequestCollections.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckServiceRequestCollections.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCheckServiceRequestCollections.Location = New System.Drawing.Point(-4988, 32)
        Me.lblCheckServiceRequestCollections.Name = "lblCheckServiceRequestCollections"
        Me.lblCheckServiceRequestCollections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCheckServiceRequestCollections.Size = New System.Drawing.Size(388, 33)
        Me.lblCheckServiceRequestCollections.TabIndex = 3
        Me.lblCheckServiceRequestCollections.Text = "Check the Service Request collection types that can be created from this section " & _
    "type "
        '
        'frmServiceRequestsProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(734, 569)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.tabMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 28)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServiceRequestsProperties"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration Properties"
        Me.tabMain.ResumeLayout(False)
        Me._tabMain_TabPage0.ResumeLayout(False)
        Me.FrameRegistrationOptions.ResumeLayout(False)
        Me.FrameRegistrationOptions.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me._tabMain_TabPage1.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me._tabMain_TabPage2.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me._tabMain_TabPage3.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabMain_TabPage4.ResumeLayout(False)
        Me._tabMain_TabPage4.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabMain_TabPage5.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me._tabMain_TabPage6.ResumeLayout(False)
        Me._tabMain_TabPage6.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRegMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OptRegType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
