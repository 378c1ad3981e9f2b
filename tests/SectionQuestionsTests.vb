Imports LanveTec.ENFramework
Imports LanveTec.ENFramework.Client

Public Class SectionQuestionsTests

    <Fact>
    Public Sub EverySectionQuestionIsRefused()
        Dim configuration As New SectionConfiguration("Container request")
        Dim host As New AddinHost(configuration, New ENCConnection("chemist", "T-1", True))
        ' The listener is built only for its effect on the host and is not used again. The Ask
        ' calls expect False for all five questions.
        Dim listener As New SupressEditSListener(host)
        For Each question As String In {"Add", "Rename", "Move", "Delete", "Duplicate"}
            Assert.False(configuration.Ask(question), question)
        Next
    End Sub

End Class
