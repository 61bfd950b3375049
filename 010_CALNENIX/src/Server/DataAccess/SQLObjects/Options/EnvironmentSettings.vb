' Holds SQL session settings for a connection and turns them into a pair of scripts: one that
' applies them and one that restores defaults afterwards. Boolean SET options live in a
' synchronized table keyed by option. Row count, date format and text size are scalars that fall
' back to an optional underlying settings object when left unset. Every member locks on the
' table's SyncRoot, and because SyncLock is reentrant, GenerateSqlScript can read the scalar
' properties while already holding that lock.
Namespace Server.DataAccess.SQLObjects.Options
    <Serializable()> _
    Public Class EnvironmentSettings

#Region " Fields "

        ''' <summary>
        ''' Fallback for RowCount, DateFormat and TextSize when this object's own value is unset;
        ''' when it is Nothing, the unset value is returned as is. Options in _val_Item never fall
        ''' back.
        ''' </summary>
        Private _underlyingSettings As EnvironmentSettings
        ''' <summary>
        ''' Maps SetOptions to SetOptionValue and holds only options not set to Default; its
        ''' SyncRoot is the lock for the whole object.
        ''' </summary>
        Private _val_Item As IDictionary = System.Collections.Hashtable.Synchronized(New Hashtable())
        ' Note that these properties are tri-state (or quad-state):
        '   Nothing: Never set or set to Nothing [(indicates undefined)], 
        '            strongly locale-dependent in some cases
        '   Defined but with value that equals underlying value:  
        '            Treat as undefined. SQL Connection manager will not change it.
        '   Defined but with value that differs from underlying value.
        '            Treat as defined. SQL Connection manager will change it.
        Private _val_RowCount As Integer = -1
        Private _val_DateFormat As String
        Private _val_TextSize As Integer = -1

#End Region

#Region " Constructors "

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Locks the SyncRoot of originalSettings so its scalars and table are read as one
        ''' consistent snapshot; originalSettings must not be Nothing, while underlyingSettings may
        ''' be. The scalars are read through the properties, so a value the original inherits from
        ''' its own underlying settings is copied here as an explicit value.
        ''' </summary>
        Public Sub New(ByVal underlyingSettings As EnvironmentSettings, ByVal originalSettings As EnvironmentSettings)
            SyncLock originalSettings.SyncRoot
                _underlyingSettings = underlyingSettings
                Me.RowCount = originalSettings.RowCount
                Me.DateFormat = originalSettings.DateFormat
                Me.TextSize = originalSettings.TextSize
                ' Cloning gives this object a table of its own, replacing the one made by the
                ' field initializer, so later option changes on either object do not reach the
                ' other.
                Me._val_Item = DirectCast(originalSettings._val_Item, ICloneable).Clone()
            End SyncLock
        End Sub

#End Region

#Region " Public Methods "

        Public ReadOnly Property SyncRoot() As Object
            Get
                Return _val_Item.SyncRoot
            End Get
        End Property

        Default Public Property Item(ByVal setOption As SetOptions) As SetOptionValue
            Get

                SyncLock SyncRoot

                    ' An option that was never set, or was set back to Default, reads as Default.
                    If Not _val_Item.Contains(setOption) Then
                        Return SetOptionValue.Default
                    Else
                        Return CType(_val_Item(setOption), SetOptionValue)
                    End If

                End SyncLock
            End Get
            Set(ByVal Value As SetOptionValue)
                SyncLock SyncRoot

                    ' Storing Default removes the key instead, so GenerateSqlScript only sees
                    ' options with an explicit value.
                    If (Value = SetOptionValue.Default) Then
                        _val_Item.Remove(setOption)
                    Else
                        _val_Item(setOption) = Value
                    End If

                End SyncLock
            End Set
        End Property

        Public Property RowCount() As Integer
            Get
                SyncLock SyncRoot
                    ' -1 means unset. With underlying settings it defers to them, and they may in
                    ' turn defer further; without them -1 is returned and no ROWCOUNT line is
                    ' generated.
                    If (_val_RowCount = -1) AndAlso (Not _underlyingSettings Is Nothing) Then
                        Return _underlyingSettings.RowCount
                    End If
                    Return (_val_RowCount)
                End SyncLock
            End Get
            Set(ByVal Value As Integer)
                SyncLock SyncRoot
                    _val_RowCount = Value
                End SyncLock
            End Set
        End Property

        Public Property DateFormat() As String
            Get
                SyncLock SyncRoot
                    ' Only Nothing counts as unset here and defers to the underlying settings; any
                    ' string is returned as a set value.
                    If (DirectCast(_val_DateFormat, Object) Is Nothing) AndAlso (Not _underlyingSettings Is Nothing) Then
                        Return _underlyingSettings.DateFormat
                    End If
                    Return (_val_DateFormat)
                End SyncLock
            End Get
            Set(ByVal Value As String)
                SyncLock SyncRoot
                    _val_DateFormat = Value
                End SyncLock
            End Set
        End Property

        Public Property TextSize() As Integer
            Get
                SyncLock SyncRoot
                    ' Follows the same -1 convention as RowCount.
                    If (_val_TextSize = -1) AndAlso (Not _underlyingSettings Is Nothing) Then
                        Return _underlyingSettings.TextSize
                    End If
                    Return (_val_TextSize)
                End SyncLock
            End Get
            Set(ByVal Value As Integer)
                SyncLock SyncRoot
                    _val_TextSize = Value
                End SyncLock
            End Set
        End Property

#End Region

#Region " Internal Methods "

        ''' <summary>
        ''' Options that the reset script turns back ON; any other option, including one absent from
        ''' both constants, is reset OFF.
        ''' </summary>
        Private Const _optionsThatOnByDefault As SetOptions = (SetOptions.ANSI_NULLS Or SetOptions.ANSI_PADDING Or SetOptions.ANSI_WARNINGS Or SetOptions.ARITHABORT Or SetOptions.CONCAT_NULL_YIELDS_NULL Or SetOptions.QUOTED_IDENTIFIER Or SetOptions.ANSI_DEFAULTS)
        ''' <summary>
        ''' Options whose default is off; GenerateSqlScript checks that no flag appears in both
        ''' constants.
        ''' </summary>
        Private Const _optionsThatOffByDefault As SetOptions = (SetOptions.ARITHIGNORE Or SetOptions.FMTONLY Or SetOptions.FORCEPLAN Or SetOptions.IMPLICIT_TRANSACTIONS Or SetOptions.NOCOUNT Or SetOptions.NOEXEC Or SetOptions.NUMERIC_ROUNDABORT Or SetOptions.PARSEONLY Or SetOptions.REMOTE_PROC_TRANSACTIONS Or SetOptions.SHOWPLAN_ALL Or SetOptions.SHOWPLAN_TEXT Or SetOptions.STATISTICS_IO Or SetOptions.STATISTICS_PROFILE Or SetOptions.STATISTICS_TIME Or SetOptions.IDENTITY_INSERT)
        ''' <summary>
        ''' Produces two scripts through the ByRef arguments: [set] applies the explicit options and
        ''' scalars, and reset returns each touched setting to a default. Both come out empty when
        ''' no option is stored, RowCount and TextSize resolve to -1, and DateFormat is not a valid
        ''' three-letter order.
        ''' </summary>
        Friend Sub GenerateSqlScript(ByRef [set] As String, ByRef reset As String)
            SyncLock SyncRoot

                ' Throws if any flag is in both constants, so that each option belongs to exactly
                ' one default group.
                If (_optionsThatOnByDefault And _optionsThatOffByDefault) <> 0 Then
                    Throw New ApplicationException("[0] Incorrect set of on/off options specified by _optionsThatOnByDefault and _optionsThatOffByDefault constants.")
                End If
                If (_optionsThatOffByDefault And _optionsThatOnByDefault) <> 0 Then
                    Throw New ApplicationException("[1] Incorrect set of on/off options specified by _optionsThatOnByDefault and _optionsThatOffByDefault constants.")
                End If

                Dim s As New System.Text.StringBuilder()
                Dim r As New System.Text.StringBuilder()

                Dim optionIsTurnedOnList As New System.Text.StringBuilder()
                Dim optionIsTurnedOffList As New System.Text.StringBuilder()

                Dim optionsWithOnByDefault As New System.Text.StringBuilder()
                Dim optionsWithOffByDefault As New System.Text.StringBuilder()

                ' Each stored option joins one of the two [set] lists by its value and one of the
                ' two reset lists by its default group, so the reset touches exactly the options
                ' the set changed. Order within a list follows Hashtable enumeration order.
                For Each pair As DictionaryEntry In Me._val_Item
                    Dim setOption As SetOptions = CType(pair.Key, SetOptions)
                    Dim value As SetOptionValue = CType(pair.Value, SetOptionValue)

                    ' The enum name becomes the SQL keyword; the three STATISTICS names are
                    ' rewritten because their SQL keywords have a space where the enum names have
                    ' an underscore.
                    Dim optionText As String = System.Enum.Format(GetType(SetOptions), setOption, "G")
                    If setOption = SetOptions.STATISTICS_IO Then optionText = "STATISTICS IO"
                    If setOption = SetOptions.STATISTICS_PROFILE Then optionText = "STATISTICS PROFILE"
                    If setOption = SetOptions.STATISTICS_TIME Then optionText = "STATISTICS TIME"

                    ' A value other than On or Off adds nothing to [set], but the option still
                    ' enters the reset lists below.
                    If value = SetOptionValue.On Then
                        If optionIsTurnedOnList.Length > 0 Then optionIsTurnedOnList.Append(", ")
                        optionIsTurnedOnList.Append(optionText)
                    ElseIf value = SetOptionValue.Off Then
                        If optionIsTurnedOffList.Length > 0 Then optionIsTurnedOffList.Append(", ")
                        optionIsTurnedOffList.Append(optionText)
                    End If

                    If (setOption And EnvironmentSettings._optionsThatOnByDefault) <> 0 Then
                        If optionsWithOnByDefault.Length > 0 Then optionsWithOnByDefault.Append(", ")
                        optionsWithOnByDefault.Append(optionText)
                    Else
                        If optionsWithOffByDefault.Length > 0 Then optionsWithOffByDefault.Append(", ")
                        optionsWithOffByDefault.Append(optionText)
                    End If
                Next

                ' For example, NOCOUNT On and ANSI_NULLS Off give [set] "SET NOCOUNT ON" and "SET
                ' ANSI_NULLS OFF", and give reset "SET ANSI_NULLS ON" and "SET NOCOUNT OFF", each
                ' on its own line.
                If optionIsTurnedOnList.Length > 0 Then
                    s.Append("SET ")
                    s.Append(optionIsTurnedOnList.ToString())
                    s.Append(" ON")
                    s.Append(System.Environment.NewLine)
                End If
                If optionIsTurnedOffList.Length > 0 Then
                    s.Append("SET ")
                    s.Append(optionIsTurnedOffList.ToString())
                    s.Append(" OFF")
                    s.Append(System.Environment.NewLine)
                End If

                If optionsWithOnByDefault.Length > 0 Then
                    r.Append("SET ")
                    r.Append(optionsWithOnByDefault.ToString())
                    r.Append(" ON")
                    r.Append(System.Environment.NewLine)
                End If
                If optionsWithOffByDefault.Length > 0 Then
                    r.Append("SET ")
                    r.Append(optionsWithOffByDefault.ToString())
                    r.Append(" OFF")
                    r.Append(System.Environment.NewLine)
                End If

                ' Reads through the property, so an inherited row count is applied; for example,
                ' 100 yields "SET ROWCOUNT 100" and a reset of "SET ROWCOUNT 0".
                If RowCount >= 0 Then
                    s.Append("SET ROWCOUNT ")
                    s.Append(RowCount.ToString())
                    s.Append(System.Environment.NewLine)
                    r.Append("SET ROWCOUNT 0")
                    r.Append(System.Environment.NewLine)
                End If

                ' The pattern accepts exactly three characters from d, m and y in either case,
                ' such as dmy or YMD; anything else, such as dd/mm/yyyy, emits nothing. Only text
                ' that passes this check is concatenated into the script, and the reset always
                ' restores mdy.
                If (DateFormat Is Nothing) = False AndAlso System.Text.RegularExpressions.Regex.IsMatch(DateFormat, "^[dmy]{3}$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    s.Append("SET DATEFORMAT ")
                    s.Append(DateFormat)
                    s.Append(System.Environment.NewLine)
                    r.Append("SET DATEFORMAT mdy")
                    r.Append(System.Environment.NewLine)
                End If

                ' Follows the same rule as RowCount: any non-negative size is applied and then
                ' reset to 0.
                If TextSize >= 0 Then
                    s.Append("SET TEXTSIZE ")
                    s.Append(TextSize.ToString())
                    s.Append(System.Environment.NewLine)
                    r.Append("SET TEXTSIZE 0")
                    r.Append(System.Environment.NewLine)
                End If

                [set] = s.ToString()
                reset = r.ToString()
            End SyncLock
        End Sub

#End Region

    End Class

End Namespace
