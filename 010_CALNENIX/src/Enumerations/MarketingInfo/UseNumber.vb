' Holds two constants, MAXUSENO at 99999 and MINUSENO at 0, which can be read as Integers.
Namespace Enumerations.MarketingInfo
Public Enum UseNumber
    MAXUSENO = 99999
    MINUSENO = 0
End Enum
End Namespace
