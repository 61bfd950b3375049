' Numbers five render kinds, from CheckBox as 0 to TextBox as 4.
Namespace Enumerations
Public Enum SearchParameterRenderAsEnum
    CheckBox
    ComboBox
    DatePicker
    DateTimePicker
    TextBox
End Enum
End Namespace
