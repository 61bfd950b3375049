' Checks the seasonal start and end dates of an address detail and raises an error issue whose
' message depends on which rule failed. Assert computes a code with EvaluateErrorCondition and
' stores it in the new issue. The Message property later turns that code into text. A code of zero
' removes the issue instead.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.ValidationIssues
Imports CALNENIX.API.Core.Validation
Namespace CustomerInfo

    ''' <summary>
    ''' Indicates the seasonal begin and end dates are incomplete or out of order
    ''' </summary>
    <Serializable()>
    Public Class InvalidSeasonalBeginEndDatesIssue
        Inherits IssueBase

        ''' <summary>
        ''' Code 1 means a start without an end, 2 an end without a start, and 3 a start after the
        ''' end. The default 0 leads to the fallback message.
        ''' </summary>
        Private _ErrorCondition As Integer = 0
        Private ReadOnly Property ErrorCondition As Integer
            Get
                Return _ErrorCondition
            End Get
        End Property

        Sub New(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail, ByRef ErrorCondition As Integer)
            MyBase.New(BusinessObject, "", IssueSeverityEnum.Error, Nothing, False, "CUS", -1)
            ' The base is given message number -1; the text actually shown comes from the Message
            ' override, using this stored code.
            _ErrorCondition = ErrorCondition
        End Sub

        Public Overloads Shared Function GetKey(BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As String
            Return String.Format("{0}:{1}:", DirectCast(BusinessObject, IBusinessObject).Guid, GetType(InvalidSeasonalBeginEndDatesIssue).FullName)
        End Function

        ''' ----------------------------------------------------------------------------
        ''' <summary>
        ''' Process business rules to determine the correct error code to send.
        ''' </summary>
        ''' <param name="BusinessObject"></param>
        ''' <returns>Error code</returns>
        ''' ----------------------------------------------------------------------------
        Private Shared Function EvaluateErrorCondition(ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail) As Integer
            Dim oCustomerAddressDetail As CALNENIX.API.CustomerInfo.ICustomerAddressDetail = BusinessObject

            ' Null checks on the source row come first, so the date properties are only compared
            ' when both columns hold values.
            If Not oCustomerAddressDetail.SourceRow.IsNull("SEASONAL_START_DATE") AndAlso oCustomerAddressDetail.SourceRow.IsNull("SEASONAL_END_DATE") Then
                Return 1
            ElseIf oCustomerAddressDetail.SourceRow.IsNull("SEASONAL_START_DATE") AndAlso Not oCustomerAddressDetail.SourceRow.IsNull("SEASONAL_END_DATE") Then
                Return 2
            ElseIf Not oCustomerAddressDetail.SourceRow.IsNull("SEASONAL_START_DATE") AndAlso Not oCustomerAddressDetail.SourceRow.IsNull("SEASONAL_END_DATE") Then
                ' Example: a start later than the end gives 3. Equal dates, or a start before the
                ' end, fall through and return 0.
                If oCustomerAddressDetail.SeasonalStartDate > oCustomerAddressDetail.SeasonalEndDate Then
                    Return 3
                End If
            Else
                ' Reached when both columns are null, which counts as valid.
                Return 0
            End If

            Return 0
        End Function

        Public Shared Sub Assert(ByVal IssuesCollection As CALNENIX.API.Core.Validation.IIssuesCollection, ByVal BusinessObject As CALNENIX.API.CustomerInfo.ICustomerAddressDetail)
            ' Any positive code adds a new issue carrying that code; zero clears the entry keyed
            ' by Guid and type name.
            Dim ErrorCondition As Integer = EvaluateErrorCondition(BusinessObject)
            If ErrorCondition > 0 Then
                IssuesCollection.Add(New InvalidSeasonalBeginEndDatesIssue(BusinessObject, ErrorCondition))
            Else
                IssuesCollection.Remove(GetKey(BusinessObject))
            End If
        End Sub


        ''' <summary>
        ''' The text is built on each read from the stored code, so it always matches the rule that
        ''' failed.
        ''' </summary>
        Public Overrides Property Message() As String
            Get
                Select Case Me.ErrorCondition
                    Case 1
                        ' Code 1 (no end date) passes End Date then Begin Date to message 56; code
                        ' 2 (no start date) passes them in the opposite order.
                        Return AppMessages.GetMessage("CUS", 56, "End Date", "Begin Date")
                    Case 2
                        Return AppMessages.GetMessage("CUS", 56, "Begin Date", "End Date")
                    Case 3
                        Return AppMessages.GetMessage("CUS", 49)
                    Case Else
                        Return "Message could not be determined"
                End Select
            End Get
            Set(value As String)
                'Intentionally blank so the application doesn't change it.
            End Set
        End Property

    End Class

End Namespace
