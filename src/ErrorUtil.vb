Imports LanveTec.ENFramework
Friend Module ErrorUtil
    ''' <summary>
    ''' Logs to Connection when one is given, then always shows a message box. Only ErrObject and
    ''' Exception are handled; any other object shows an empty message.
    ''' </summary>
    Public Sub ErrorMsgBox(ByVal errorObj As Object, _
                  Optional ByVal ErrTitle As String = "", _
                  Optional ByVal Connection As IConnection = Nothing)
        
        Dim strMessage As String
        Dim strSource As String

        ' Define default error message
        strSource = String.Empty
        strMessage = String.Empty

        ' If the passed object is an error object, use the error object
        '
        '# Otherwise use Message properties of CBO exception
        If TypeOf (errorObj) Is ErrObject Then

            ' Do not display message if there is no error
            If Err.Number = 0 Or Err.Number = 32755 Then Exit Sub

            ' Set error title if not passed in
            If ErrTitle = "" Then ErrTitle = "Error in " & My.Application.Info.DirectoryPath

            strSource = CType(errorObj, ErrObject).Source
            ' Define default error message
            strMessage = Err.Description

            Dim errorNumber As Integer = Err.Number

            ' Add period to end of error message if one does not exist
            If Right$(strMessage, 1) <> "." Then strMessage = strMessage & "."
            ' Logging is skipped without a connection, but the message box is still shown.
            If Not Connection Is Nothing Then
                Call Connection.WriteLogStream("")
                Call Connection.WriteLogStream("The Following Error Message Appeared:")
                Call Connection.WriteLogStream("Title: " & ErrTitle)
                Call Connection.WriteLogStream("Message: Sorry, " & strMessage)
                Call Connection.WriteLogStream("Source: " & strSource)
                Call Connection.WriteLogStream("Number: " & errorNumber)
            End If
        ElseIf TypeOf (errorObj) Is Exception Then
            ' Set error title if not passed in
            If ErrTitle = "" Then ErrTitle = "Inventory integration"
            ' errorObj is declared as Object, so these members are resolved at run time.
            strSource = errorObj.Source
            ' Define default error message
            strMessage = errorObj.Message.ToString
            Dim indexError As Integer = errorObj.Message.ToString.IndexOf(">>>-")
            Dim indexErrorEnd As Integer = errorObj.Message.ToString.IndexOf("-<<<")
            ' Only the text between ">>>-" and "-<<<" is shown. A marker at index 0 or 1 is
            ' ignored. For example, "xx>>>-Disk full-<<<" gives start 2 and end 15, so
            ' Substring(6, 9) returns "Disk full".
            If indexError > 1 And indexErrorEnd > 1 Then
                strMessage = errorObj.Message.ToString.Substring(indexError + 4, indexErrorEnd - indexError - 4)
            End If
            strMessage = "Sorry, can not proceed - " & strMessage

            If Not Connection Is Nothing Then
                Call Connection.WriteLogStream("")
                Call Connection.WriteLogStream("The Following Error Message Appeared:")
                Call Connection.WriteLogStream("Title: " & ErrTitle)
                Call Connection.WriteLogStream("Message: " & strMessage)
                Call Connection.WriteLogStream("Source: " & strSource)
            End If
        End If

        ' Display the message
        MessageBox.Show(strMessage, ErrTitle, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


    End Sub
End Module
