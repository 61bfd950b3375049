' Derives a message's routing name from its runtime type's full name and splits it on dots, so
' "A.B.Order" becomes {"A", "B", "Order"}.
Namespace Messaging.Dispatching

    Public Class MessageParsingHelper
        Public Shared Function GetQualifiedMessageName(ByVal message As Object) As String
            If message Is Nothing Then
                Throw New ArgumentNullException("message")
            End If

            Return message.GetType().FullName
        End Function

        ''' <summary>
        ''' Empty segments are kept.
        ''' </summary>
        Public Shared Function ParseQualifiedMessageName(ByVal messageName As String) As String()
            Return messageName.Split(New [Char]() {"."c}, StringSplitOptions.None)
        End Function
    End Class

End Namespace
