' Add-in that blocks section editing in its host. Its constructor subscribes to the add, rename,
' move, delete and duplicate enable queries, but only when the host container supports section
' configuration. Each handler answers False to refuse the action. This class never removes the
' handlers, and if the container lacks the interface, nothing is blocked.
Imports LanveTec.ENFramework
Imports LanveTec.ENFramework.Client

Public Class SupressEditSListener
    Inherits ENStandard.ENAddin

    Public Sub New(ByVal host As IAddinHost)
        MyBase.New(host)
        ' InitializeEvents reads Host, so it runs only after the base constructor has received the
        ' host.
        InitializeEvents()

    End Sub

    'listener events are initialized on AddIn contruction
    Private Sub InitializeEvents()
        ' The type check guards the DirectCast calls below, so a container without section
        ' configuration gets no handlers instead of an exception.
        If TypeOf Host.Container Is IENCSectionConfiguration Then
            AddHandler DirectCast(Host.Container, IENCSectionConfiguration).SectionAddEnabled, AddressOf SupressEditSListener_SectionAddEnabled
            AddHandler DirectCast(Host.Container, IENCSectionConfiguration).SectionRenameEnabled, AddressOf SupressEditSListener_SectionRenameEnabled
            AddHandler DirectCast(Host.Container, IENCSectionConfiguration).SectionMoveEnabled, AddressOf SupressEditSListener_SectionMoveEnabled
            AddHandler DirectCast(Host.Container, IENCSectionConfiguration).SectionDeleteEnabled, AddressOf SupressEditSListener_SectionDeleteEnabled
            AddHandler DirectCast(Host.Container, IENCSectionConfiguration).SectionDuplicateEnabled, AddressOf SupressEditSListener_SectionDuplicateEnabled
        End If
    End Sub

    ''' <summary>
    ''' Setting Response to False refuses the action the host is asking about; the other four
    ''' handlers do the same.
    ''' </summary>
    Private Sub SupressEditSListener_SectionAddEnabled(ByVal sender As Object, ByVal e As SectionAddEnabledEventArgs)
        e.Response = False
    End Sub

    Private Sub SupressEditSListener_SectionDuplicateEnabled(ByVal sender As Object, ByVal e As SectionDuplicateEnabledEventArgs)
        e.Response = False
    End Sub

    ''' <summary>
    ''' Delete and rename share the SectionQuestionEventArgs type but are wired to separate
    ''' handlers.
    ''' </summary>
    Private Sub SupressEditSListener_SectionDeleteEnabled(ByVal sender As Object, ByVal e As SectionQuestionEventArgs)
        e.Response = False
    End Sub

    Private Sub SupressEditSListener_SectionMoveEnabled(ByVal sender As Object, ByVal e As SectionMoveEnabledEventArgs)
        e.Response = False
    End Sub

    Private Sub SupressEditSListener_SectionRenameEnabled(ByVal sender As Object, ByVal e As SectionQuestionEventArgs)
        e.Response = False
    End Sub
End Class
