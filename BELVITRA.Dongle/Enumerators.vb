''' <summary>
''' Defines display names and numeric type codes for the supported dongle kinds, plus a shared port
''' value, all Friend so only this assembly sees them.
''' </summary>
Friend Module Enumerators

#Region "External resources"

    Friend Const Name_SmartyUDCsw_Bas_MAIN As String = "SmartyUDCsw MAIN"
    Friend Const Name_SmartyUDCsw_____VEHI As String = "SmartyUDCsw VEHICLE"
    Friend Const Name_UDCProRT____Bas_MAIN As String = "UDCPro-RT MAIN"
    Friend Const Name_UDCProRT____Pro_MAIN As String = "UDCPro-RT Professinal MAIN"
    Friend Const Name_WarpTuning__Bas_MAIN As String = "WarpTuning MAIN"
    Friend Const Name_WarpTuning__Pro_MAIN As String = "WarpTuning Professinal MAIN"

#End Region

#Region "Enumerator"

    ''' <summary>
    ''' Type of dongle
    ''' </summary>
    Friend Enum DongleTypeEnum

        Unknown = 0
        ''' <summary>
        ''' Later members count on from 1, so SmartyUDCsw_____Vehi is 2 and WarpTuning__Pro_Main is
        ''' 6.
        ''' </summary>
        SmartyUDCsw_Bas_Main = 1
        SmartyUDCsw_____Vehi
        UDCProRT____Bas_Main
        WarpTuning__Bas_Main
        UDCProRT____Pro_Main
        WarpTuning__Pro_Main

    End Enum

    ''' <summary>
    ''' Type of dongle without the unknown value
    ''' </summary>
    Friend Enum DongleTypeEnumWithoutUnknown

        ''' <summary>
        ''' Starts at the same value with members in the same order, so each member equals its
        ''' namesake in DongleTypeEnum; reorder both enums together.
        ''' </summary>
        SmartyUDCsw_Bas_Main = DongleTypeEnum.SmartyUDCsw_Bas_Main
        SmartyUDCsw_____Vehi
        UDCProRT____Bas_Main
        WarpTuning__Bas_Main
        UDCProRT____Pro_Main
        WarpTuning__Pro_Main

    End Enum

#End Region

#Region "Port values"

    ''' <summary>
    ''' Typed Object and not a constant, so any code in the assembly can replace it; &amp;H55 is 85.
    ''' </summary>
    Friend USBPortNumber As Object = &H55

#End Region

End Module
