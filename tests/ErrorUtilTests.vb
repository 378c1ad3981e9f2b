Imports LanveTec.ENFramework.Client

Public Class ErrorUtilTests

    ''' <summary>ErrorUtil is a Friend module of the add-in; it is reached the way the add-in's own callers reach it.</summary>
    <Theory>
    <InlineData("Server said: >>>-Disk full-<<< (code 7)", "Sorry, can not proceed - Disk full")>
    <InlineData("Timeout", "Sorry, can not proceed - Timeout")>
    Public Sub AnExceptionShowsOnlyTheMarkedTextAndIsLogged(ByVal message As String, ByVal expected As String)
        Dim connection As New ENCConnection("chemist", "T-1", True)
        Dim errorMsgBox = GetType(ENSubmitFT).Assembly.GetType("LanveTec.ENMarket.InventoryIntegration.ErrorUtil").GetMethod("ErrorMsgBox")
        Dim shown = Messages(Sub() errorMsgBox.Invoke(Nothing, {New InvalidOperationException(message), "Inventory integration", connection}))
        Assert.Equal("Inventory integration: " & expected, Assert.Single(shown))
        Assert.Contains("Message: " & expected, connection.Log)
    End Sub

End Class
