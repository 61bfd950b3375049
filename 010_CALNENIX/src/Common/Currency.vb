' Rounds a decimal amount to a currency's decimal places: zero when the code matches JPY, and two
' for any other code.
Imports System
Imports System.Runtime.CompilerServices


Namespace Common
	Public Class Currency

		Public Shared Function Round(ByVal Value As Decimal, ByVal CurrencyCode As String) As Decimal
			Dim iMaxDecimalPlaces As Short = 2

			If Utilities.StringsEqual(CurrencyCode, "JPY") Then
				iMaxDecimalPlaces = 0
			End If

			' Decimal.Round rounds midpoints to even, so 2.345 becomes 2.34 and, for JPY, 2.5
			' becomes 2.
			Return Decimal.Round(Value, iMaxDecimalPlaces)

		End Function

	End Class
End Namespace
