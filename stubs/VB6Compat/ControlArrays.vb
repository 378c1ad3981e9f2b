' Stand-in for the VB6 compatibility library (not available here): the two control arrays that
' frmServiceRequestsProperties uses, with only the members it calls.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>Keeps controls by the index the designer gives them.</summary>
    Public Class LabelArray
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Protected ReadOnly Controls As New Dictionary(Of Short, Control)

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Overridable Sub SetIndex(ByVal control As Control, ByVal index As Short)
            Controls(index) = control
        End Sub

        Public Function GetIndex(ByVal control As Control) As Short
            For Each pair As KeyValuePair(Of Short, Control) In Controls
                If pair.Value Is control Then Return pair.Key
            Next
            Return -1
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Radio buttons by index; CheckedChanged of any member is raised with that button as sender.</summary>
    Public Class RadioButtonArray
        Inherits LabelArray

        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub

        Public Overrides Sub SetIndex(ByVal control As Control, ByVal index As Short)
            MyBase.SetIndex(control, index)
            AddHandler CType(control, RadioButton).CheckedChanged, AddressOf OnMemberCheckedChanged
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As RadioButton
            Get
                Return CType(Controls(index), RadioButton)
            End Get
        End Property

        Private Sub OnMemberCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

End Namespace
