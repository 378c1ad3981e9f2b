' Module-wide shared members: a browse direction enum, an error dialog caption, a shared compound
' ID string and a helper that reverses a string.
Imports LanveTec.ENFramework

Friend Module Globals

    Public Enum BrowseDirection
        BROWSE_BACK
        BROWSE_FORWARD
        BROWSE_TO_SPECIFIC_URL
        BROWSE_STOP
    End Enum
    Public Const gErrDialogCaption As String = "Inventory integration"

    Public gCompoundID As String

    ''' <summary>
    ''' Reverses the character order, e.g. "abc" becomes "cba"; a Nothing argument fails at
    ''' ToCharArray.
    ''' </summary>
    Public Function ReverseString(ByVal s As String) As String
        Dim charArray() As Char = s.ToCharArray()
        Array.Reverse(charArray)
        Return New String(charArray)
    End Function

End Module
