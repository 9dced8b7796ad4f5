' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray (the VB6 control array of check boxes),
' which is not to be had here: it keeps each check box under its index, as dtREP's designer sets them.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class CheckBoxArray
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly items As New Dictionary(Of Short, CheckBox)

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal box As CheckBox, ByVal index As Short)
            items(index) = box
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As CheckBox
            Get
                Return items(index)
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
