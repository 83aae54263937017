' Stand-in for the DevExpress WinForms suite (not served here): a library with the namespaces and members the
' program calls, built on System.Windows.Forms.
' Bag holds the look-and-feel settings the designers set (appearance, options, skins): it keeps every value
' it is given and hands it back, and draws nothing.
Imports System.Dynamic

Namespace DevExpress.Utils
    Public Class Bag
        Inherits DynamicObject
        Implements ISupportInitialize
        Private ReadOnly values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Private Function Value(name As String) As Object
            Dim result As Object = Nothing
            If Not values.TryGetValue(name, result) Then
                result = New Bag
                values(name) = result
            End If
            Return result
        End Function

        Public Overrides Function TryGetMember(binder As GetMemberBinder, ByRef result As Object) As Boolean
            result = Value(binder.Name)
            Return True
        End Function

        Public Overrides Function TrySetMember(binder As SetMemberBinder, v As Object) As Boolean
            values(binder.Name) = v
            Return True
        End Function

        ' Visual Basic asks for a member without arguments as a call first: answer it as a read.
        Public Overrides Function TryInvokeMember(binder As InvokeMemberBinder, args() As Object, ByRef result As Object) As Boolean
            result = If(args.Length = 0, Value(binder.Name), Me)
            Return True
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
