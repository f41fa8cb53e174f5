' Utilities.GetAccountIDFromClientID: the account that a client belongs to, for User's client-level
' role and privilege checks. A client id is its account id followed by a four-digit client number
' (the callers' default client 100010001 is client 0001 of account 10001).
Namespace Util

    Public Class Utilities

        Private Const CLIENT_NUMBER_DIGITS As Integer = 4

        Public Shared Function GetAccountIDFromClientID(ByVal clientId As String) As Long
            Return CLng(clientId) \ CLng(10 ^ CLIENT_NUMBER_DIGITS)
        End Function

    End Class

End Namespace
