' Numbers thirty-two subsystem codes 0 to 31 in declared order. The first twenty-six share
' positions with SubsystemsEnum, but SFA_Subsystem is 30 here and 26 there, so the two agree by
' number only up to ADV.
Namespace Enumerations
Public Enum Subsystems
    APP_SubSystem
    SEC_SubSystem
    CUS_SubSystem
    META_SubSystem
    ORD_SubSystem
    INV_SubSystem
    SUB_SubSystem
    MBR_SubSystem
    MKT_SubSystem
    FAR_SubSystem
    COM_SubSystem
    MISC_SubSystem
    MRM_SubSystem
    CCP_SubSystem
    XBT_SubSystem
    PCK_SubSystem
    MTG_SubSystem
    FND_SubSystem
    FAC_SubSystem
    TRN_SubSystem
    CRT_SubSystem
    FGL_SubSystem
    TRS_SubSystem
    ADR_SubSystem
    LCK_SubSystem
    ADV_SubSystem
    NTS_SubSystem
    DCD_Subsystem
    VOL_Subsystem
    BIS_Subsystem
    SFA_Subsystem
    AWD_Subsystem
End Enum
End Namespace
