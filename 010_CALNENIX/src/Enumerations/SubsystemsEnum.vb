' Numbers twenty-eight subsystem codes 0 to 27. It has no NTS, DCD, VOL or BIS entries like those
' in Subsystems, so SFA_SUBSYS is 26 and AWD_SUBSYS is 27.
Namespace Enumerations
Public Enum SubsystemsEnum
    APP_SUBSYS
    SEC_SUBSYS
    CUS_SUBSYS
    META_SUBSYS
    ORD_SUBSYS
    INV_SUBSYS
    SUB_SUBSYS
    MBR_SUBSYS
    MKT_SUBSYS
    FAR_SUBSYS
    COM_SUBSYS
    MISC_SUBSYS
    MRM_SUBSYS
    CCP_SUBSYS
    XBT_SUBSYS
    PCK_SUBSYS
    MTG_SUBSYS
    FND_SUBSYS
    FAC_SUBSYS
    TRN_SUBSYS
    CRT_SUBSYS
    FGL_SUBSYS
    TRS_SUBSYS
    ADR_SUBSYS
    LCK_SUBSYS
    ADV_SUBSYS
    SFA_SUBSYS
    AWD_SUBSYS
End Enum
End Namespace
