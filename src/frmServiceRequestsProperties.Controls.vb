Partial Class frmServiceRequestsProperties
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control here is a Public field declared WithEvents, so any method with a Handles
    ''' clause on one of these fields attaches to whichever control is assigned to it, and assigning
    ''' a different control moves those handlers to the new one.
    ''' </summary>
    Public WithEvents txtWSDL As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' In Windows Forms, RadioButtons that share a parent container are mutually exclusive, so at
    ''' most one of these three credential options can be checked at a time when they sit in the
    ''' same group box.
    ''' </summary>
    Public WithEvents _OptCredentials_0 As System.Windows.Forms.RadioButton
    Public WithEvents _OptCredentials_1 As System.Windows.Forms.RadioButton
    Public WithEvents _OptCredentials_2 As System.Windows.Forms.RadioButton
    Public WithEvents TxtUsername As System.Windows.Forms.TextBox
    Public WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents lblUsername As System.Windows.Forms.Label
    Public WithEvents lblPassword As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents txtCOWSAppServerName As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TabPage field only shows in the form once the page has been added to the TabPages
    ''' collection of the tabMain control.
    ''' </summary>
    Public WithEvents _tabMain_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _tabMain_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents lblSelectProps As System.Windows.Forms.Label
    Public WithEvents _tabMain_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents ChkPromptForMessage As System.Windows.Forms.CheckBox
    Public WithEvents txtMessage As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents _Label2_6 As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents txtStateName As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents _Label2_7 As System.Windows.Forms.Label
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents txtGroupName As System.Windows.Forms.TextBox
    Public WithEvents _Label2_8 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents _tabMain_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents _tabMain_TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' tabMain is the TabControl that hosts the tab page fields declared around it; changing its
    ''' selected tab changes which page's controls are shown.
    ''' </summary>
    Public WithEvents tabMain As System.Windows.Forms.TabControl
    ''' <summary>
    ''' These four are VB6 compatibility control arrays: each indexes same-typed controls by an
    ''' integer, so one handler can serve every member and find which one raised the event through
    ''' the array's GetIndex method.
    ''' </summary>
    Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents OptCredentials As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents OptRegMethod As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents OptRegType As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
End Class
