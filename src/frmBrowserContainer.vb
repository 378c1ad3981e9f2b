' Hosts a web page in an embedded browser so the user can complete an inventory step, then hands a
' selected compound id back through gCompoundID. Initialize stores the connection, session id and
' page URL, and the Load handler then posts the session id to that URL. The Close button is
' enabled only once a page whose URL contains "confirm" has finished loading. Clicking it scans
' the page text for the compound id before closing. Errors are reported with the stored connection
' so they can also be logged.
Imports LanveTec.ENFramework.JobData

Friend Class frmBrowserContainer
    Inherits System.Windows.Forms.Form

    Private Const TEST As Boolean = False
    Private Const LRTK_DONE_FORM As String = "helnDoneActionForm"
    Private Const DEFAULT_TIMEOUT As Integer = 5

#Region "Members"

    Private mConnection As ENFramework.IConnection
    Private mLNumber As String

    Private mSessionId As String
    Private mPageUrl As String
    Private mSkipCookie As Boolean
    Private mFault As Boolean
    Private mInitialLoad As Boolean
    Private mCheckingCount As Integer
    Private mJobID As String

    Private mbHaveUrl As Boolean
#End Region


    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Dim sTempMsgArr() As String
        ' Every DOM element is checked, so a later matching element overwrites a gCompoundID set
        ' by an earlier one.
        For i As Integer = 0 To WebBrowser1.Document.DomDocument.All.length - 1

            ' The text of the first 40 characters, cut down to its last 30, must equal the
            ' 30-character marker, so the marker must begin at exactly the 11th character, e.g. a
            ' 10-character prefix followed by the marker.
            If Strings.Right(Strings.Left(WebBrowser1.Document.DomDocument.All.Item(i).Innertext, 40), 30) = "You have selected compound id " Then
                sTempMsgArr = Split(WebBrowser1.Document.DomDocument.All.Item(i).Innertext, "You have selected compound id ")
                ' Element 1 of the split is the text after the first marker, and an empty
                ' remainder leaves gCompoundID unchanged.
                If Len(sTempMsgArr(1)) > 0 Then gCompoundID = sTempMsgArr(1)
            End If
        Next
        Me.Close()
    End Sub

    Private Sub frmBrowserContainer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' Set before navigating so the flag is already true while the first page loads.
            mInitialLoad = True
            'This will return to the calling Registration Form with an indication
            'of the success of failure of the transfer.
            Dim sPostData As String = mSessionId
            Dim sHeaders As String = "Content-Type: application/x-www-form-urlencoded" & vbCrLf
            ' The session id is sent as the ASCII-encoded POST body, and the header line marks it
            ' as form data; the empty target name loads the page into this control.
            WebBrowser1.Navigate(mPageUrl, "", New System.Text.ASCIIEncoding().GetBytes(sPostData), sHeaders)
        Catch ex As Exception
            ' The connection from Initialize is passed so the failure can also be logged.
            ENFramework.ErrorReport.Show(ex, "Inventory integration", mConnection)
        End Try
    End Sub

    ''' <summary>
    ''' Must run before the form is shown, because the Load handler reads the session id and URL
    ''' stored here.
    ''' </summary>
    Public Sub Initialize(ByVal Connection As ENFramework.IConnection, ByVal sessionID As String, ByVal URL As String)
        Me.mConnection = Connection
        mSessionId = sessionID
        mPageUrl = URL

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Lower-casing makes the test case-insensitive, and it matches "confirm" anywhere in the
        ' URL, including the query string.
        cmdClose.Enabled = eventArgs.Url.ToString.ToLower.Contains("confirm")

    End Sub

    Friend ReadOnly Property JobID() As String
        Get
            Return mJobID
        End Get
    End Property

    Private Sub WebBrowser1_StatusTextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WebBrowser1.StatusTextChanged
        On Error Resume Next
        On Error GoTo 0

    End Sub

    Private Sub frmBrowserContainer_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        'Cancel is not currently used

        eventArgs.Cancel = Cancel
    End Sub

    Private Sub tbMain_ButtonClick(ByVal Button As System.Windows.Forms.ToolStripButton)
        ' Errors from navigation are ignored here, unlike the menu handler below, which reports
        ' them.
        On Error Resume Next
        Select Case Button.Name
            Case "btnGoBack"
                BrowseTo(BrowseDirection.BROWSE_BACK)
            Case "btnGoForward"
                BrowseTo(BrowseDirection.BROWSE_FORWARD)
            Case "btnStop"
                BrowseTo(BrowseDirection.BROWSE_STOP)
        End Select
        On Error GoTo 0
    End Sub

    Private Sub tbMain_ButtonMenuClick(ByVal ButtonMenu As System.Windows.Forms.ToolStripMenuItem)
        On Error GoTo ErrHandler
        Select Case ButtonMenu.Name
            Case "btnmnuRegHomePage"
                BrowseTo(BrowseDirection.BROWSE_TO_SPECIFIC_URL, mPageUrl)
        End Select
        Exit Sub
ErrHandler:
        ' ErrorMsgBox reads the current Err details and logs them when a connection is set, and
        ' Err.Clear then resets the error state.
        Call ErrorMsgBox(Err, "Inventory integration", mConnection)
        Err.Clear()
    End Sub

    Private Sub BrowseTo(ByVal Direction As BrowseDirection, Optional ByVal strURL As String = "")
    End Sub

    Private Sub Log(ByVal Place As String, Optional ByRef Name As Object = vbNullString, Optional ByRef Value As Object = vbNullString, Optional ByRef Name1 As Object = vbNullString, Optional ByRef Value1 As Object = vbNullString)
    End Sub

    Private Sub WebBrowser1_WindowClosing(ByVal IsChildWindow As Boolean, ByRef Cancel As Boolean)
        'Cancel is not currently used
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
