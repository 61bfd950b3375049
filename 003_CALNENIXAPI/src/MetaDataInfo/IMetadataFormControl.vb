' Declares the metadata of one control on a form: where it sits, how it looks, which table and
' column it names and which form it launches, plus its events and grid columns.
Namespace MetaDataInfo

Partial Public Interface IMetadataFormControl
    Inherits CALNENIX.API.Core.IBusinessObject

    ''' <summary>
    ''' FormName, ControlName, ControlIndex and ParentForm match the four leading parameters of
    ''' IMetadataFormControls.Fill. They also appear on IMetadataControlEvent and
    ''' IMetadataGridColumn.
    ''' </summary>
    Property FormName() As String
    Property ControlName() As String
    Property ControlIndex() As Integer
    Property ParentForm() As String
    Property TableName() As String
    Property ColumnName() As String
    Property ControltypeCode() As CALNENIX.API.Core.ICode
    Property ControltypeCodeString() As String
    Property ControlCaption() As String
    Property ControlParent() As String
    ''' <summary>
    ''' Left, Top, Height and Width are Integers, so fractional positions or sizes cannot be stored.
    ''' </summary>
    Property ControlLeft() As Integer
    Property ControlTop() As Integer
    Property ControlHeight() As Integer
    Property ControlWidth() As Integer
    Property SystemFlag() As Boolean
    Property ScriptAllowedFlag() As Boolean
    Property VisibleFlag() As Boolean
    Property AlignmentCode() As CALNENIX.API.Core.ICode
    Property AlignmentCodeString() As String
    Property FontName() As String
    Property FontSize() As Integer
    ''' <summary>
    ''' Color is a Long, which is wider than the Integer used for FontSize and for the position
    ''' values.
    ''' </summary>
    Property Color() As Long
    Property FontItalicFlag() As Boolean
    Property FontBoldFlag() As Boolean
    Property TabIndex() As Integer
    Property FormToLaunch() As String
    Property ValidationCode() As CALNENIX.API.Core.ICode
    Property ValidationCodeString() As String
    ReadOnly Property AddedBy() As String
    ReadOnly Property AddedOn() As DateTime
    ReadOnly Property ChangedBy() As String
    ReadOnly Property ChangedOn() As DateTime
    ReadOnly Property ConcurrencyId() As Long
    ''' <summary>
    ''' The six extended properties are plain Strings with no ICode counterpart.
    ''' </summary>
    Property ExtdCtrlProperty1() As String
    Property ExtdCtrlProperty2() As String
    Property ExtdCtrlProperty3() As String
    Property ExtdCtrlProperty4() As String
    Property ExtdCtrlProperty5() As String
    Property ExtdCtrlProperty6() As String
    ' Retrieves the events associated with the control.
    ReadOnly Property ControlEvents() As IMetadataControlEvents
    ' Retrieves the grid columns associated with the control.
    ReadOnly Property GridColumns() As IMetadataGridColumns
    ' Gets or sets the the value on whether a change was submitted against the data object.
    Property SubmittedFlag() As Boolean

End Interface

End Namespace
