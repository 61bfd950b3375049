''' <summary>
''' Groups shared constants into nested classes by topic. The topics are configuration keys for SMTP
''' and for locating the data access and validation libraries, remoting object names, assembly and
''' type names, subsystem codes, XML namespace names, image name suffixes and login limits. All
''' values are compile-time constants, so other assemblies embed the text when they are compiled. A
''' changed value therefore reaches them only after they are rebuilt. Stored configuration or data
''' that already carries the old text will no longer match.
''' </summary>
Public Class Constants

    Public Class EmailAndFax

        ''' <summary>
        ''' Configuration keys, all under the "Smtp." prefix. A renamed key no longer matches an
        ''' entry written with the old name.
        ''' </summary>
        Public Const C_CONFIGURATION_FILE_SMTPSERVERADDRESS As String = "Smtp.SmtpServerAddress"
        Public Const C_CONFIGURATION_FILE_ENABLESSL As String = "Smtp.EnableSSL"
        Public Const C_CONFIGURATION_FILE_USEDEFAULTCREDENTIALS As String = "Smtp.UseDefaultCredentials"
        Public Const C_CONFIGURATION_FILE_CREDENTIALSUSERNAME As String = "Smtp.CredentialUserName"
        Public Const C_CONFIGURATION_FILE_CREDENTIALSPASSWORD As String = "Smtp.CredentialPassword"
        Public Const C_CONFIGURATION_FILE_CREDENTIALSDOMAIN As String = "Smtp.CredentialDomain"
        Public Const C_CONFIGURATION_FILE_SMTPSERVERPORT As String = "Smtp.SmtpServerPort"
        Public Const C_CONFIGURATION_FILE_SMTPTIMEOUT As String = "Smtp.Timeout"

    End Class

    Public Class Application

        Public Const C_SUBSYSTEM As String = "SUBSYSTEM"
        Public Const C_BATCH As String = "BATCH"
        Public Const C_BATCH_DATE As String = "BATCH_DATE"

        ''' <summary>
        ''' CALNENIXDomain writes these same words out as literals for its default domain name and
        ''' AppData folders. Editing these constants does not move those folders.
        ''' </summary>
        Public Const C_APPLICATION_NAME As String = "CALNENIX7"
        Public Const C_APPLICATION_COMPANY As String = "TalleVik"

        ''' <summary>
        ''' Subsystem codes are three letters long, except MISC, which has four. Code that assumes a
        ''' fixed width must allow for that.
        ''' </summary>
        Public Const C_ORDER_INV_SUBSYSTEM As String = "INV"
        Public Const C_ORDER_SUB_SUBSYSTEM As String = "SUB"
        Public Const C_ORDER_MBR_SUBSYSTEM As String = "MBR"
        Public Const C_ORDER_TRN_SUBSYSTEM As String = "TRN"
        Public Const C_ORDER_FND_SUBSYSTEM As String = "FND"
        Public Const C_ORDER_MTG_SUBSYSTEM As String = "MTG"
        Public Const C_ORDER_CRT_SUBSYSTEM As String = "CRT"
        Public Const C_ORDER_ADV_SUBSYSTEM As String = "ADV"
        Public Const C_ORDER_XBT_SUBSYSTEM As String = "XBT"
        Public Const C_ORDER_FAC_SUBSYSTEM As String = "FAC"
        Public Const C_ORDER_MISC_SUBSYSTEM As String = "MISC"
        Public Const C_ORDER_ECD_SUBSYSTEM As String = "ECD"
        Public Const C_ORDER_PCK_SUBSYSTEM As String = "PCK"

        ''' <summary>
        ''' Keys are joined with a pipe. Because | means alternation in a regular expression, the
        ''' escaped twin below must be used when splitting with Regex. For example,
        ''' Regex.Split("A|B", C_KEY_DELIMITER_REGEX) gives "A" and "B". Change both constants
        ''' together.
        ''' </summary>
        Public Const C_KEY_DELIMITER As String = "|"
        Public Const C_KEY_DELIMITER_REGEX As String = "\|"

        ''' <summary>
        ''' Prefix carried by the names of user-defined database objects.
        ''' </summary>
        Public Const C_USER_DEFINED_DBOBJECT_PREFIX As String = "USR_"

        'Log login history the number of days we keep
        Public Const DELETE_LOGIN_HISTORY_RECORD_OLDER_THAN_DAYS As Integer = 8

        'Number of minutes the user account is locked out
        Public Const USER_ACCOUNT_LOCKOUT_DURATION As Integer = 30
        'Number of failed login attempts before account is locked
        Public Const LOCK_USER_ACCOUNT_AFTER_ATTEMPTS As Integer = 6

    End Class

    Public Class AddressValidationInterfaces
        Public Const C_CODE1_PLUS As String = "CODE1_PLUS"
        Public Const C_UNIVERSAL_CODER As String = "UNIVERSAL_CODER"
        Public Const C_UNIVERSAL_CODER_HOTDATA As String = "UNIVERSAL_CODER_HOTDATA"
    End Class

    ''' <summary>
    ''' Holds the same three strings as AddressValidationInterfaces, so a value alone does not show
    ''' which kind of validation it belongs to.
    ''' </summary>
    Public Class CreditCardValidationInterfaces
        Public Const C_CODE1_PLUS As String = "CODE1_PLUS"
        Public Const C_UNIVERSAL_CODER As String = "UNIVERSAL_CODER"
        Public Const C_UNIVERSAL_CODER_HOTDATA As String = "UNIVERSAL_CODER_HOTDATA"
    End Class

    Public Class AddressValidationOptionTypes
        Public Const C_CONNECTION As String = "CONNECTION"
        Public Const C_CONTEXT As String = "CONTEXT"
        Public Const C_OPTION As String = "OPTION"
    End Class

    Public Class TypeNames
        ''' <summary>
        ''' Full type names including the namespace, unlike ClassTypeNames below, which hold only
        ''' the namespace part.
        ''' </summary>
        Public Const C_DATAMANAGER_TYPENAME As String = "CALNENIX.Server.DataAccess.DataManager"
        Public Const C_ADDRESS_VALIDATION_MANAGER_TYPENAME As String = "CALNENIX.Server.AddressValidation.AddressValidationManager"
        Public Const C_CREDIT_CARD_VALIDATION_MANAGER_TYPENAME As String = "CALNENIX.Server.CreditCardValidation.CreditCardValidationManager"
    End Class

    Public Class ConfigurationTags
        Public Const C_ENCRYPT_TAG As String = "Encrypt.Value"
        Public Const C_APPLICATION_SERVER_URI_TAG As String = "Remoting.ApplicationServer.URI"

        ''' <summary>
        ''' Each library has Class, Assembly and Location keys. The two validation libraries also
        ''' have a URI key under the "Remoting." prefix, as the application server does.
        ''' </summary>
        Public Const C_DATA_MANAGER_CLASS_TAG As String = "DataAccessLibrary.Class"
        Public Const C_DATA_MANAGER_ASSEMBLY_TAG As String = "DataAccessLibrary.Assembly"
        Public Const C_DATA_MANAGER_LOCATION_TAG As String = "DataAccessLibrary.Location"

        Public Const C_ADDRESS_VALIDATION_MANAGER_CLASS_TAG As String = "AddressValidationLibrary.Class"
        Public Const C_ADDRESS_VALIDATION_MANAGER_LOCATION_TAG As String = "AddressValidationLibrary.Location"
        Public Const C_ADDRESS_VALIDATION_MANAGER_URI_TAG As String = "Remoting.AddressValidationService.URI"
        Public Const C_ADDRESS_VALIDATION_MANAGER_ASSEMBLY_TAG As String = "AddressValidationLibrary.Assembly"

        Public Const C_CREDIT_CARD_VALIDATION_MANAGER_CLASS_TAG As String = "CreditCardValidationLibrary.Class"
        Public Const C_CREDIT_CARD_VALIDATION_MANAGER_LOCATION_TAG As String = "CreditCardValidationLibrary.Location"
        Public Const C_CREDIT_CARD_VALIDATION_MANAGER_URI_TAG As String = "Remoting.CreditCardValidationService.URI"
        Public Const C_CREDIT_CARD_VALIDATION_MANAGER_ASSEMBLY_TAG As String = "CreditCardValidationLibrary.Assembly"
    End Class

    Public Class Services
        Public Const C_CALNENIX_APPLICATION_SERVER As String = "Calnenix.Server.ApplicationServer"
    End Class

    Public Class WellKnownURIValues
        ''' <summary>
        ''' Well-known object names for the four remoting services. They share one suffix, and
        ''' server and client must use the identical text.
        ''' </summary>
        Public Const C_DATA_MANAGER_URI As String = "DataManager.CalnenixRem"
        Public Const C_CONNECTION_MANAGER_URI As String = "ConnectionMgr.CalnenixRem"
        Public Const C_ADDRESS_VALIDATION_MANAGER_URI As String = "AddressValidationManager.CalnenixRem"
        Public Const C_CREDIT_CARD_VALIDATION_MANAGER_URI As String = "CreditCardValidationManager.CalnenixRem"
    End Class

    ''' <summary>
    ''' File names carry ".dll", and the connections assembly is written "Calnenix" in mixed case.
    ''' Keep the exact text wherever names are compared as strings.
    ''' </summary>
    Public Class AssemblyNames
        Public Const C_DATA_MANAGER_ASSEMBLY As String = "CALNENIX.Server.DataAccess.dll"
        Public Const C_CONNECTION_MANAGER_ASSEMBLY As String = "Calnenix.Server.Connections.dll"
        Public Const C_ADDRESS_VALIDATION_MANAGER_ASSEMBLY As String = "CALNENIX.Server.AddressValidation.dll"
        Public Const C_CREDIT_CARD_VALIDATION_MANAGER_ASSEMBLY As String = "CALNENIX.Server.CreditCardValidation.dll"
    End Class

    Public Class ClassTypeNames
        Public Const C_DATA_MANAGER_TYPE As String = "CALNENIX.Server.DataAccess"
        Public Const C_CONNECTION_MANAGER_TYPE As String = "Calnenix.Server.Connections"
    End Class

    Public Class XsltNamespaces
        ''' <summary>
        ''' XML namespace names are compared as exact strings, so these must match the text used in
        ''' stylesheets and documents letter for letter.
        ''' </summary>
        Public Const C_INHERITANCE_NAMESPACE_URI As String = "www.tallevik.com/schemas/xmlinheritance"
        Public Const C_TOOLS_NAMESPACE_URI As String = "www.tallevik.com/schemas/CALNENIXTools"
    End Class

    Public Class ImageNames
        ''' <summary>
        ''' Each suffix starts with a dot, so appending it to a base name gives a file name: "Save"
        ''' + DEFAULT_IMAGE_SMALL_NAME gives "Save.Def.S.png". L and S pair the large and small
        ''' versions of the default and the two alternates.
        ''' </summary>
        Public Const DEFAULT_IMAGE_LARGE_NAME As String = ".Def.L.png"
        Public Const DEFAULT_IMAGE_SMALL_NAME As String = ".Def.S.png"
        Public Const ALT1_IMAGE_LARGE_NAME As String = ".Alt1.L.png"
        Public Const ALT1_IMAGE_SMALL_NAME As String = ".Alt1.S.png"
        Public Const ALT2_IMAGE_LARGE_NAME As String = ".Alt2.L.png"
        Public Const ALT2_IMAGE_SMALL_NAME As String = ".Alt2.S.png"
    End Class

    Public Class ValidationIssues
        Public Const C_BUSINESS_OBJECT_PROPERTY_MISSING_ISSUE As String = "BUSINESS_OBJECT_PROPERTY_MISSING_ISSUE"
    End Class

End Class
