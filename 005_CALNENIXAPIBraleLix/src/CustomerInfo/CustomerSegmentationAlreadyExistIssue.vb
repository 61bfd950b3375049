' Defines the validation issues raised while editing customer segment definitions and segment
' control keys. Each class passes its severity and text to its base type. All but
' InvalidCustomerKeysSpecified offer GetKey, which joins the business object's Guid and the
' class's full name, each followed by a colon. Five of them also offer an Assert that adds a new
' issue when a condition is true and removes the keyed one otherwise; some of these write to the
' object's own ValidationIssues and others to a collection the caller supplies. The two yes/no
' issues store the segment fields and rebuild their message from them on every read.
Imports CALNENIX.API.Core
Imports CALNENIX.API.Core.Validation

Namespace CustomerInfo

   <Serializable()> _
   Public Class CustomerSegmentationAlreadyExistIssue
      Inherits IssueBase


      ''' <summary>
      ''' The message comes from the caller; the key argument is passed blank and the reference as
      ''' Nothing.
      ''' </summary>
      Public Sub New(BusinessObject As IBusinessObject, Message As String)
         MyBase.New(BusinessObject,
                    "",
                    IssueSeverityEnum.Critical,
                    Nothing,
                    False,
                    Message)
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(CustomerSegmentationAlreadyExistIssue).FullName)
      End Function

      ''' <summary>
      ''' Adds to and removes from the object's own ValidationIssues rather than a passed
      ''' collection, so the issue always sits on the object being checked.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject, Message As String)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New CustomerSegmentationAlreadyExistIssue(BusinessObject, Message))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub

   End Class   'CustomerSegmentationAlreadyExistIssue 

   ''' <summary>
   ''' Critical issue with fixed text about a missing rule or qualifier when segment member records
   ''' are to be created.
   ''' </summary>
   <Serializable()> _
   Public Class BlankSegmentSpecifiedIssue
      Inherits IssueBase

      Public Sub New(BusinessOjbect As IBusinessObject)
         MyBase.New(BusinessOjbect,
                    "",
                    IssueSeverityEnum.Critical,
                    Nothing,
                    False)

         ' The fixed message is assigned after the base constructor has run and ends with a line
         ' break.
         Dim sb As New System.Text.StringBuilder
         With sb
            .Append("If 'Create Segment Member Records' is checked, 'Rule', 'Qualifier 1' or 'Qualifier 2' can not be null.")
            .Append(Environment.NewLine)
         End With

         Me.Message = sb.ToString
      End Sub

      Public Shared Function GetKey(BusinessOjbect As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessOjbect.Guid, GetType(BlankSegmentSpecifiedIssue).FullName)
      End Function


      ''' <summary>
      ''' Unlike the segmentation issue above, this Assert works on a collection supplied by the
      ''' caller, which need not be the object's own ValidationIssues.
      ''' </summary>
      Public Shared Sub Assert(ByVal Expression As Boolean, ByVal IssuesCollection As IIssuesCollection, ByVal BusinessObject As IBusinessObject)
         If Expression = True Then
            ' Add issue to collection
            IssuesCollection.Add(New BlankSegmentSpecifiedIssue(BusinessObject))
         Else
            ' Remove issue from collection
            IssuesCollection.Remove(GetKey(BusinessObject))
         End If
      End Sub

   End Class

   ''' <summary>
   ''' Yes/no issue asking whether to turn off segmentation when members already exist. It keeps the
   ''' segment's rule, description and two qualifiers so the question can show them.
   ''' </summary>
   <Serializable()> _
   Public Class SegmentWithMembersDisabledIssue
      Inherits CustomerYesNoIssueBase

      ''' <summary>
      ''' The base gets Nothing as reference; Reference is then set to the business object itself
      ''' once the base constructor has run.
      ''' </summary>
      Public Sub New(BusinessObject As IBusinessObject, Rule As String, Description As String, Qualifier1 As String, Qualifier2 As String)
         MyBase.New(BusinessObject, "", Nothing)
         _Rule = Rule
         _Description = Description
         _Qualifier1 = Qualifier1
         _Qualifier2 = Qualifier2

         Me.Reference = BusinessObject
      End Sub

      Private _Rule As String
      Public ReadOnly Property Rule() As String
         Get
            Return (_Rule)
         End Get
      End Property

      Private _Description As String
      Public ReadOnly Property Description() As String
         Get
            Return (_Description)
         End Get
      End Property

      Private _Qualifier1 As String
      Public ReadOnly Property Qualifier1() As String
         Get
            Return (_Qualifier1)
         End Get
      End Property

      Private _Qualifier2 As String
      Public ReadOnly Property Qualifier2() As String
         Get
            Return (_Qualifier2)
         End Get
      End Property

      ''' <summary>
      ''' Built fresh on every read from the stored fields, and the setter discards its value, so
      ''' assigning Message has no effect. For Rule "R1", Description "D" and qualifiers "A" and
      ''' "B", it returns the turn-off question, a line break, then "Segment Definition-- Rule=R1,
      ''' Description=D, Qualifier 1=A, Qualifier 2=B". A field that is Nothing prints as nothing
      ''' after its "=".
      ''' </summary>
      Public Overrides Property Message() As String
         Get
            Dim sb As New System.Text.StringBuilder
            With sb
               .Append("Members exist for this Segment definition. ")
               .Append("Do you want to turn off Segmentation?")
               .Append(Environment.NewLine)

               .Append("Segment Definition-- ")
               .Append(String.Format("Rule={0}", _Rule))
               .Append(String.Format(", Description={0}", Description))
               .Append(String.Format(", Qualifier 1={0}", Qualifier1))
               .Append(String.Format(", Qualifier 2={0}", Qualifier2))
            End With

            Return sb.ToString
         End Get

         Set(ByVal value As String)
            ' NOP
         End Set
      End Property

      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(SegmentWithMembersDisabledIssue).FullName)
      End Function

      ''' <summary>
      ''' Each call with a true expression builds a new issue from the segment fields passed on that
      ''' call, so the message shows those values.
      ''' </summary>
      Public Shared Sub Assert(ByVal Expression As Boolean,
                               ByVal IssuesCollection As IIssuesCollection,
                               ByVal BusinessObject As IBusinessObject,
                               ByVal Rule As String,
                               ByVal Description As String,
                               ByVal Qualifier1 As String,
                               ByVal Qualifier2 As String)
         If Expression = True Then
            ' True branch
            IssuesCollection.Add(New SegmentWithMembersDisabledIssue(BusinessObject, Rule, Description, Qualifier1, Qualifier2))
         Else
            ' False branch
            IssuesCollection.Remove(GetKey(BusinessObject))
         End If
      End Sub

   End Class   'SegmentWithMembersDisabledIssue

   ''' <summary>
   ''' Same shape as SegmentWithMembersDisabledIssue, but asks whether to go on with a change to a
   ''' segment that already has members, and labels the stored fields as the new definition.
   ''' </summary>
   <Serializable()> _
   Public Class SegmentChangeWithMembersIssue
      Inherits CustomerYesNoIssueBase

      Public Sub New(BusinessObject As IBusinessObject, Rule As String, Description As String, Qualifier1 As String, Qualifier2 As String)
         MyBase.New(BusinessObject, "", Nothing)
         _Rule = Rule
         _Description = Description
         _Qualifier1 = Qualifier1
         _Qualifier2 = Qualifier2

         Me.Reference = BusinessObject
      End Sub

      Private _Rule As String
      Public ReadOnly Property Rule() As String
         Get
            Return (_Rule)
         End Get
      End Property

      Private _Description As String
      Public ReadOnly Property Description() As String
         Get
            Return (_Description)
         End Get
      End Property

      Private _Qualifier1 As String
      Public ReadOnly Property Qualifier1() As String
         Get
            Return (_Qualifier1)
         End Get
      End Property

      Private _Qualifier2 As String
      Public ReadOnly Property Qualifier2() As String
         Get
            Return (_Qualifier2)
         End Get
      End Property

      ''' <summary>
      ''' As above, the setter discards its value; the text differs only in its question and the
      ''' "New Segment Definition-- " prefix.
      ''' </summary>
      Public Overrides Property Message() As String
         Get
            Dim sb As New System.Text.StringBuilder
            With sb
               .Append("Members exist for this Segment definition. ")
               .Append("Do you want to coninue with change?")
               .Append(Environment.NewLine)

               .Append("New Segment Definition-- ")
               .Append(String.Format("Rule={0}", _Rule))
               .Append(String.Format(", Description={0}", Description))
               .Append(String.Format(", Qualifier 1={0}", Qualifier1))
               .Append(String.Format(", Qualifier 2={0}", Qualifier2))
            End With

            Return sb.ToString
         End Get

         Set(ByVal value As String)
            ' NOP
         End Set
      End Property

      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(SegmentChangeWithMembersIssue).FullName)
      End Function

      Public Shared Sub Assert(ByVal Expression As Boolean, _
                               ByVal IssuesCollection As IIssuesCollection,
                               ByVal BusinessObject As IBusinessObject, _
                               ByVal Rule As String, _
                               ByVal Description As String, _
                               ByVal Qualifier1 As String, _
                               ByVal Qualifier2 As String)
         If Expression = True Then
            ' True branch
            IssuesCollection.Add(New SegmentChangeWithMembersIssue(BusinessObject, Rule, Description, Qualifier1, Qualifier2))
         Else
            ' False branch
            IssuesCollection.Remove(GetKey(BusinessObject))
         End If
      End Sub

   End Class   'SegmentChangeWithMembersIssue

   ''' <summary>
   ''' Critical issue naming a segment that was not accepted; it has GetKey but no Assert of its
   ''' own.
   ''' </summary>
   <Serializable()>
   Public Class InvalidSegmentSpecifiedIssue
      Inherits IssueBase

      Public Sub New(BusinessOjbect As IBusinessObject, pSegmentRule As String, pSegmentQualifier1 As String, pSegmentQualifier2 As String)
         MyBase.New(BusinessOjbect,
                    "",
                    IssueSeverityEnum.Critical,
                    Nothing,
                    False)

         ' Layout: the heading, a blank line, then "Rule=R1", "Qualifier 1=A" and "Qualifier 2=B",
         ' each on its own line and each followed by a line break.
         Dim sb As New System.Text.StringBuilder
         With sb
            .Append("Invalid Segment Specified.")
            .Append(Environment.NewLine)
            .Append(Environment.NewLine)
            .Append(String.Format("Rule={0}", pSegmentRule))
            .Append(Environment.NewLine)
            .Append(String.Format("Qualifier 1={0}", pSegmentQualifier1))
            .Append(Environment.NewLine)
            .Append(String.Format("Qualifier 2={0}", pSegmentQualifier2))
            .Append(Environment.NewLine)
         End With
         Me.Message = sb.ToString
      End Sub

      Public Shared Function GetKey(BusinessOjbect As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessOjbect.Guid, GetType(InvalidSegmentSpecifiedIssue).FullName)
      End Function


   End Class

   <Serializable()> _
   Public Class SegmentControKeysAreEmptyIssue
      Inherits IssueBase


      Public Sub New(BusinessObject As IBusinessObject)
         MyBase.New(BusinessObject,
                    "",
                    IssueSeverityEnum.Critical,
                    Nothing,
                    False,
                    "Atleast one of the Segment Controls Keys (Organization, User ID or Customer ID) must be specified. ")
      End Sub


      Public Shared Function GetKey(BusinessObject As IBusinessObject) As String
         Return String.Format("{0}:{1}:", BusinessObject.Guid, GetType(SegmentControKeysAreEmptyIssue).FullName)
      End Function

      ''' <summary>
      ''' True adds the issue whose text requires at least one of Organization, User ID or Customer
      ''' ID; false removes it from the object's own ValidationIssues.
      ''' </summary>
      Public Shared Sub Assert(Expression As Boolean, BusinessObject As IBusinessObject)
         If Expression = True Then
            ' True branch
            BusinessObject.ValidationIssues.Add(New SegmentControKeysAreEmptyIssue(BusinessObject))
         Else
            ' False branch
            BusinessObject.ValidationIssues.Remove(GetKey(BusinessObject))
         End If

      End Sub

   End Class   'SegmentControKeysAreEmptyIssue

   ''' <summary>
   ''' Critical issue for an invalid customer ID pair. Unlike the others here, it has no GetKey or
   ''' Assert, and its key is whatever the caller passes.
   ''' </summary>
   <Serializable()>
   Public Class InvalidCustomerKeysSpecified
      Inherits IssueBase

      Public Sub New(ByVal BusinessObject As IBusinessObject, ByVal Key As String, ByVal MasterCustomerID As String, ByVal SubCustomerID As Integer, pContextOfCustomer As String)
         ' The business object is also passed as the issue's reference.
         MyBase.New(BusinessObject, Key, IssueSeverityEnum.Critical, BusinessObject, False)

         ' With context "Bill To", master ID "M1" and sub ID 2, the message reads "Invalid Bill To
         ' Customer ID Specified M1,2".
         Message = String.Format("Invalid {0} Customer ID Specified {1},{2}", pContextOfCustomer, MasterCustomerID, SubCustomerID.ToString)

      End Sub

   End Class

End Namespace
