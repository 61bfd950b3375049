' Defines the data shapes for a web service's replies and the argument objects handed to handlers
' when its asynchronous calls finish. The result classes are plain holders that the XML serializer
' fills from a reply's elements, matching each public property by its exact name within the XML
' namespace set on the class. Each result class carries an Errors string array next to its own
' flags and values. Each completion class receives the raw results array from the asynchronous
' call plumbing through its Friend constructor. Its Result property first lets the base class
' throw any recorded error or cancellation, and only then casts the first array slot to the
' expected result class. Several completions share one result class, so a change to that class
' reaches all of them at once.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SSOWebService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSOCustomerTokenIsValidResult
        
        ''' <summary>
        ''' Holds the serialized Errors list as a bare array reference. It stays Nothing when the
        ''' reply has no Errors element, so test for Nothing before reading Length.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' A Boolean cannot be Nothing, so a reply that leaves this element out reads as False, the
        ''' same as an explicit false.
        ''' </summary>
        Private validField As Boolean
        
        ''' <summary>
        ''' Stays Nothing unless the reply carries a NewCustomerToken element. Nothing here sets it
        ''' when Valid is true, so the two values can disagree.
        ''' </summary>
        Private newCustomerTokenField As String
        
        ''' <summary>
        ''' The getter hands out the stored array itself, not a copy. A caller that overwrites an
        ''' element changes what every later reader of this object sees.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No XmlElement attribute is applied, so the serializer uses the property name as the
        ''' element name. Renaming Valid would stop replies from binding to it, and it would
        ''' silently read False.
        ''' </summary>
        Public Property Valid() As Boolean
            Get
                Return Me.validField
            End Get
            Set
                Me.validField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares its name and type with the NewCustomerToken property of the register result. The
        ''' two classes stay unrelated types, so neither can be cast to the other.
        ''' </summary>
        Public Property NewCustomerToken() As String
            Get
                Return Me.newCustomerTokenField
            End Get
            Set
                Me.newCustomerTokenField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class CustomerAuthenticateAndGetCustomerIdResult
        
        ''' <summary>
        ''' Same bare-array rule as the other Errors fields: Nothing when the reply omits the list,
        ''' and never filled in by this class.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Defaults to False when the element is missing. A missing element and a failed outcome
        ''' therefore look the same to a caller.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' The identifier is kept as text and never parsed here. A numeric-looking value such as
        ''' "00042" keeps its leading zeros.
        ''' </summary>
        Private customerIdField As String
        
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the Result property on the completion classes, this Result is a plain Boolean on
        ''' the reply body and throws nothing when read.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stays Nothing when the reply has no CustomerId element, even if Result is True. Callers
        ''' must check both values.
        ''' </summary>
        Public Property CustomerId() As String
            Get
                Return Me.customerIdField
            End Get
            Set
                Me.customerIdField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSOVendorCustomerResult
        
        ''' <summary>
        ''' This result has the most fields here. It mixes a Boolean existence flag with five
        ''' strings and the Errors array, and each of them binds independently from the reply.
        ''' </summary>
        Private vendorCustomerAlreadyExistField As Boolean
        
        ''' <summary>
        ''' Note the casing "Username". XML element names are case-sensitive, and the get result
        ''' spells its property "UserName", so the two do not bind to the same element.
        ''' </summary>
        Private usernameField As String
        
        ''' <summary>
        ''' Stays Nothing when the reply omits it. No format check is applied on the client side.
        ''' </summary>
        Private emailField As String
        
        ''' <summary>
        ''' Kept separate from CustomerId, which comes later. The two identifiers are filled from
        ''' different elements and need not match.
        ''' </summary>
        Private vendorCustomerIdField As String
        
        ''' <summary>
        ''' Spelled "VendorUserName" with a capital N, unlike Username above. Each binds only to an
        ''' element spelled exactly the same way.
        ''' </summary>
        Private vendorUserNameField As String
        
        ''' <summary>
        ''' Text identifier that stays Nothing when absent. It is read independently of the vendor
        ''' values beside it.
        ''' </summary>
        Private customerIdField As String
        
        ''' <summary>
        ''' In this class the Errors array is declared last instead of first. It behaves the same:
        ''' Nothing when the reply omits it.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' The name is used as the XML element name exactly as written, so editing its spelling
        ''' would stop the flag from binding, and it would read False.
        ''' </summary>
        Public Property VendorCustomerAlreadyExist() As Boolean
            Get
                Return Me.vendorCustomerAlreadyExistField
            End Get
            Set
                Me.vendorCustomerAlreadyExistField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain pass-through accessors. Validation or trimming added here would also run while the
        ''' serializer fills the object.
        ''' </summary>
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stores whatever text the reply supplies. The serializer needs this setter to be public
        ''' to fill the value.
        ''' </summary>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read/write so the serializer can set it. Removing the setter would drop the property
        ''' from XML binding entirely.
        ''' </summary>
        Public Property VendorCustomerId() As String
            Get
                Return Me.vendorCustomerIdField
            End Get
            Set
                Me.vendorCustomerIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer assigns values through this setter, so any logic placed here also runs
        ''' during deserialization.
        ''' </summary>
        Public Property VendorUserName() As String
            Get
                Return Me.vendorUserNameField
            End Get
            Set
                Me.vendorUserNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of VendorCustomerId. A reply can fill one and leave the other Nothing.
        ''' </summary>
        Public Property CustomerId() As String
            Get
                Return Me.customerIdField
            End Get
            Set
                Me.customerIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same reference-returning getter as the other Errors properties. Copy the array before
        ''' changing it if the original must stay intact.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSODeleteAnonymizedCustomerResult
        
        ''' <summary>
        ''' The serializer builds this class with the implicit parameterless constructor. Adding a
        ''' constructor that takes parameters, without also keeping a parameterless one, would stop
        ''' the class from deserializing.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' False either when the reply says false or when the element is absent. Errors is the only
        ''' other signal the class provides.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Same bare-array accessor pattern as the rest of the file. Nothing means the reply sent
        ''' no Errors element.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain Boolean outcome. Only the serialized element value decides it, with no logic in
        ''' between.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSODeleteDuplicateCustomerResult
        
        ''' <summary>
        ''' Has the same fields as the anonymized-delete result but remains a separate class. The
        ''' XML type name comes from the class name, so merging the two would change which replies
        ''' bind.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Defaults to False when it is missing, as with every Boolean property here.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Returns the stored array reference unchanged.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read only after the completion's Result has returned without throwing. Before that point
        ''' the object may not exist.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSOCustomerAuthenticateResult
        
        ''' <summary>
        ''' This reply shape carries just the error list and a Boolean outcome.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' A missing element deserializes as False, so an empty reply looks like a failed
        ''' authentication.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Stays Nothing when there are no errors in the reply. Test for Nothing before iterating.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer through the public setter below.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSOCustomerUpdateResult
        
        ''' <summary>
        ''' Shared by the user name, email and password update completions. Any field added here
        ''' appears in all three replies.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' False when the element is absent, which matches an explicit false.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Same array-reference accessor as the other result classes.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A single Boolean for all three kinds of update. The completion class, not this value,
        ''' tells which update ran.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSOCustomerRegisterResult
        
        ''' <summary>
        ''' Shared by the plain, random-password and login register completions. A change here
        ''' affects all three.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Defaults to False if the reply omits it.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Separate from Result. A reply can set one without the other, so callers check both.
        ''' </summary>
        Private newCustomerTokenField As String
        
        ''' <summary>
        ''' Holds the bare array reference and returns it unchanged.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer writes this through the public setter.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stays Nothing when the reply has no token element.
        ''' </summary>
        Public Property NewCustomerToken() As String
            Get
                Return Me.newCustomerTokenField
            End Get
            Set
                Me.newCustomerTokenField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSOCustomerGetResult
        
        ''' <summary>
        ''' Shared by the plain, by-email, by-username and by-customer-token lookups. A missing
        ''' element reads as False, so it cannot tell "no such user" apart from an omitted field.
        ''' </summary>
        Private userExistsField As Boolean
        
        ''' <summary>
        ''' Spelled "UserName" here. Element matching is case-sensitive, so this binds to a
        ''' differently cased element than the vendor result's Username.
        ''' </summary>
        Private userNameField As String
        
        ''' <summary>
        ''' Stays Nothing when the reply leaves it out, whatever UserExists says.
        ''' </summary>
        Private emailField As String
        
        ''' <summary>
        ''' A Boolean that defaults to False when absent, so a missing element reads the same as an
        ''' account flag of false.
        ''' </summary>
        Private disableAccountFlagField As Boolean
        
        ''' <summary>
        ''' Declared last in this class. It still binds by name, not by position.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Plain accessors with no logic, because the serializer calls them during binding.
        ''' </summary>
        Public Property UserExists() As Boolean
            Get
                Return Me.userExistsField
            End Get
            Set
                Me.userExistsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A pass-through string property.
        ''' </summary>
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored text as it is.
        ''' </summary>
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value comes only from the reply, and nothing in this class derives it.
        ''' </summary>
        Public Property DisableAccountFlag() As Boolean
            Get
                Return Me.disableAccountFlagField
            End Get
            Set
                Me.disableAccountFlagField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the same array reference each time it is read.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class AuthorizeAccessResult
        
        ''' <summary>
        ''' The reply shape is only errors plus one Boolean.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Reads False when the element is missing, so an empty reply reads as access not granted.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Same array-reference pattern as in every other result class.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A straight copy of the serialized element. It throws nothing when read.
        ''' </summary>
        Public Property Result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class CustomerTokenDecryptResult
        
        ''' <summary>
        ''' Paired with a single token string, with no Boolean outcome, so Errors and a Nothing
        ''' token are the only failure signals.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Stays Nothing when the reply carries no token. This class does no decoding itself; it
        ''' only holds the text it receives.
        ''' </summary>
        Private customerTokenField As String
        
        ''' <summary>
        ''' Returns the stored array itself.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain accessor, filled by the serializer.
        ''' </summary>
        Public Property CustomerToken() As String
            Get
                Return Me.customerTokenField
            End Get
            Set
                Me.customerTokenField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class VendorTokenEncryptResult
        
        ''' <summary>
        ''' Mirrors the decrypt result: a token string plus Errors, with no Boolean flag.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Nothing when the reply omits the token. The value is stored exactly as received.
        ''' </summary>
        Private vendorTokenField As String
        
        ''' <summary>
        ''' Same accessor pattern as the other Errors properties.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pass-through; it performs no encoding.
        ''' </summary>
        Public Property VendorToken() As String
            Get
                Return Me.vendorTokenField
            End Get
            Set
                Me.vendorTokenField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class SSOCustomerLogoutResult
        
        ''' <summary>
        ''' The only result class here with no other member, so Errors is the only thing a logout
        ''' reply can report.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' With no outcome flag, a reply whose Errors is Nothing gives the caller nothing else to
        ''' check.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class VendorSSOCustomerIdentifierGetResult
        
        ''' <summary>
        ''' The vendor identifier lookup, the vendor identifier set and the CALNENIX identifier lookup
        ''' each have their own class, even though the fields are the same. The XML type names
        ''' differ, so one class cannot be used for another.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Stays Nothing when the reply omits it. Only the XML type name separates this class from
        ''' the two other identifier results.
        ''' </summary>
        Private customerIdentifierField As String
        
        ''' <summary>
        ''' Returns the stored array reference.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain accessor for the identifier text.
        ''' </summary>
        Public Property CustomerIdentifier() As String
            Get
                Return Me.customerIdentifierField
            End Get
            Set
                Me.customerIdentifierField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class VendorSSOCustomerIdentifierSetResult
        
        ''' <summary>
        ''' This type is also returned by CALNENIXCustomerIdentifierSetCompletedEventArgs, so changes
        ''' here affect both set completions.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Stays Nothing when absent. The vendor set completion and the other set completion both
        ''' read this field.
        ''' </summary>
        Private customerIdentifierField As String
        
        ''' <summary>
        ''' Same reference-returning getter.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Filled by the serializer through this setter.
        ''' </summary>
        Public Property CustomerIdentifier() As String
            Get
                Return Me.customerIdentifierField
            End Get
            Set
                Me.customerIdentifierField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2612.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://TIMSSSSO/webservice")>  _
    Partial Public Class CALNENIXCustomerIdentifierGetResult
        
        ''' <summary>
        ''' This is the result of the CALNENIX identifier lookup. CustomerIdentifier stays Nothing when
        ''' the reply leaves it out.
        ''' </summary>
        Private errorsField() As String
        
        ''' <summary>
        ''' Plain backing string for CustomerIdentifier.
        ''' </summary>
        Private customerIdentifierField As String
        
        ''' <summary>
        ''' Same array-reference accessor as the other result classes.
        ''' </summary>
        Public Property Errors() As String()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pass-through property.
        ''' </summary>
        Public Property CustomerIdentifier() As String
            Get
                Return Me.customerIdentifierField
            End Get
            Set
                Me.customerIdentifierField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerTokenIsValidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results from the asynchronous call. Only slot 0 is ever read, and it holds
        ''' the reply object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build one. The exception, cancelled flag and
        ''' user state go to the base class, and the array is stored by reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on the completed call's failure instead of returning partial data. For example,
        ''' with Error set, reading Result raises a TargetInvocationException whose InnerException
        ''' is that error.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerTokenIsValidResult
            Get
                ' This check must run before the array is touched, because a failed or cancelled
                ' call may leave no usable value in slot 0. With Cancelled true and no error, it
                ' throws an InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' CType from Object throws InvalidCastException if slot 0 holds a different type,
                ' and passes Nothing through as Nothing.
                Return CType(Me.results(0),SSOCustomerTokenIsValidResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CALNENIXCustomerIdentifierGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array. Slot 0 carries the identifier lookup reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern: the base class keeps the error and cancellation state, and the
        ''' array is stored without copying.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this property can throw, so handlers should check Error and Cancelled first, or
        ''' wrap the read.
        ''' </summary>
        Public ReadOnly Property Result() As CALNENIXCustomerIdentifierGetResult
            Get
                ' Raises the stored error or cancellation before any cast is attempted.
                Me.RaiseExceptionIfNecessary
                ' The CALNENIX identifier lookup uses its own result type, not the vendor one, even
                ' though both carry only Errors and CustomerIdentifier.
                Return CType(Me.results(0),CALNENIXCustomerIdentifierGetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CALNENIXCustomerIdentifierSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the identifier set call, whose reply is cast to the vendor set result
        ''' type.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor. Callers outside this assembly cannot create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The declared type is the vendor set result, so handlers receive that class here, not a
        ''' set result of their own.
        ''' </summary>
        Public ReadOnly Property Result() As VendorSSOCustomerIdentifierSetResult
            Get
                ' Throws first if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 must hold a vendor set result, or the cast throws InvalidCastException.
                Return CType(Me.results(0),VendorSSOCustomerIdentifierSetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VendorSSOCustomerIdentifierGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the vendor identifier lookup's raw results.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Hands error, cancellation and user state to the base class, and keeps the array
        ''' reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The completion for the vendor identifier lookup returns the vendor lookup class.
        ''' </summary>
        Public ReadOnly Property Result() As VendorSSOCustomerIdentifierGetResult
            Get
                ' Checks the stored failure state before reading slot 0.
                Me.RaiseExceptionIfNecessary
                ' A Nothing in slot 0 comes back as Nothing, with no exception.
                Return CType(Me.results(0),VendorSSOCustomerIdentifierGetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VendorSSOCustomerIdentifierSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results for the vendor identifier set call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The same Friend construction as every other completion class in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the same result type as the other identifier set completion.
        ''' </summary>
        Public ReadOnly Property Result() As VendorSSOCustomerIdentifierSetResult
            Get
                ' Throws any recorded error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts the reply in the first slot.
                Return CType(Me.results(0),VendorSSOCustomerIdentifierSetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerLogoutCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array whose slot 0 holds the logout reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference. The base class keeps the remaining state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Because the logout reply carries only Errors, this property either throws or returns an
        ''' object whose Errors is the only content.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerLogoutResult
            Get
                ' Raises the call's failure first.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to the logout result.
                Return CType(Me.results(0),SSOCustomerLogoutResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VendorTokenEncryptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results for the vendor token encrypt call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class stores the exception, cancellation flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the encrypt reply after the failure check.
        ''' </summary>
        Public ReadOnly Property Result() As VendorTokenEncryptResult
            Get
                ' Throws before the cast if the call did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' InvalidCastException if slot 0 is not the encrypt result type.
                Return CType(Me.results(0),VendorTokenEncryptResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CustomerTokenDecryptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results for the customer token decrypt call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor following the file's shared pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the decrypt reply, or throws the stored error.
        ''' </summary>
        Public ReadOnly Property Result() As CustomerTokenDecryptResult
            Get
                ' The failure check comes first so that a failed call never reaches the cast.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is expected to hold the decrypt result.
                Return CType(Me.results(0),CustomerTokenDecryptResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AuthorizeAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the authorize access call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array by reference. Later changes to it by the creator would show through
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the authorize reply. Its Boolean Result is a different member from this
        ''' property.
        ''' </summary>
        Public ReadOnly Property Result() As AuthorizeAccessResult
            Get
                ' Raises the error or cancellation recorded for the call.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot.
                Return CType(Me.results(0),AuthorizeAccessResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerGetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results for the plain customer get call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the other completions.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Shares its return type with the by-email, by-username and by-customer-token completions.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerGetResult
            Get
                ' Throws any stored failure first.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to the shared get result.
                Return CType(Me.results(0),SSOCustomerGetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerGetByEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the get-by-email call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base class receives error, cancellation and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same return type as the plain get, so handlers can share code that reads it.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerGetResult
            Get
                ' Checks the completion state.
                Me.RaiseExceptionIfNecessary
                ' Casts the reply.
                Return CType(Me.results(0),SSOCustomerGetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerGetByUsernameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the get-by-username call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array without copying it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the shared get result.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerGetResult
            Get
                ' Throws before reading if needed.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0.
                Return CType(Me.results(0),SSOCustomerGetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerGetByCustomerTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the get-by-customer-token call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same Friend construction pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the shared get result type.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerGetResult
            Get
                ' Raises error or cancellation first.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot.
                Return CType(Me.results(0),SSOCustomerGetResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerRegisterWithRandomPasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the random-password register call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes state to the base class and keeps the results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Shares the register result type with the other two register completions.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerRegisterResult
            Get
                ' Throws any recorded failure.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to the register result.
                Return CType(Me.results(0),SSOCustomerRegisterResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerRegisterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the plain register call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor as every other completion class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the shared register result.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerRegisterResult
            Get
                ' Failure check before the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts the reply.
                Return CType(Me.results(0),SSOCustomerRegisterResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerRegisterLoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the register-and-login call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The same register result type as the other two register variants.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerRegisterResult
            Get
                ' Throws first if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0.
                Return CType(Me.results(0),SSOCustomerRegisterResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerUpdateUserNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the user name update call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base class keeps the completion state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the shared update result.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerUpdateResult
            Get
                ' Raises the stored error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot.
                Return CType(Me.results(0),SSOCustomerUpdateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerUpdateEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the email update call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same Friend construction pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same update result type as the user name and password updates.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerUpdateResult
            Get
                ' Checks the completion state first.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0.
                Return CType(Me.results(0),SSOCustomerUpdateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerUpdatePasswordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the password update call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results by reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the shared update result.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerUpdateResult
            Get
                ' Throws any recorded failure.
                Me.RaiseExceptionIfNecessary
                ' Casts the reply.
                Return CType(Me.results(0),SSOCustomerUpdateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerAuthenticateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the authenticate call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern as the rest of the file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the authenticate reply.
        ''' </summary>
        Public ReadOnly Property Result() As SSOCustomerAuthenticateResult
            Get
                ' Failure check before the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0.
                Return CType(Me.results(0),SSOCustomerAuthenticateResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSODeleteDuplicateCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the duplicate delete call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base class receives error, cancellation and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the duplicate delete result, a separate type from the anonymized delete result.
        ''' </summary>
        Public ReadOnly Property Result() As SSODeleteDuplicateCustomerResult
            Get
                ' Throws first if needed.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot.
                Return CType(Me.results(0),SSODeleteDuplicateCustomerResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSODeleteAnonymizedCustomerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the anonymized delete call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results without copying.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the anonymized delete result.
        ''' </summary>
        Public ReadOnly Property Result() As SSODeleteAnonymizedCustomerResult
            Get
                ' Raises any stored error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0.
                Return CType(Me.results(0),SSODeleteAnonymizedCustomerResult)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1099.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SSOCustomerDoesVendorCustomerExistCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the vendor customer existence check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same Friend construction as every other completion.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the vendor customer result, the widest reply shape in this file.
        ''' </summary>
        Public ReadOnly Property Result() As SSOVendorCustomerResult
            Get
                ' Checks for failure before the cast.
                Me.RaiseExceptionIfNecessary
                ' InvalidCastException if slot 0 holds another type, and Nothing if the slot is
                ' empty.
                Return CType(Me.results(0),SSOVendorCustomerResult)
            End Get
        End Property
    End Class
    
End Namespace
