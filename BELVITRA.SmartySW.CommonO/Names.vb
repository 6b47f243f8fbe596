' Holds shared string constants: the product family, three edition names and fixed placeholder
' vehicle identification numbers.
Option Strict On
Option Explicit On

Friend Class Names

#Region "Constants"

    'SmartyUDCsw
    Friend Const ProductFamily As String = "SmartyUDCsw"

    Friend Const ProductBasicName As String = "Basic"
    Friend Const ProductProfessionalName As String = "Professional"
    Friend Const ProductEvolutionName As String = "Evolution"

    ''' <summary>
    ''' Every placeholder is 17 characters long, the length of a standard vehicle identification
    ''' number. The bin and sample placeholders each come in two layouts.
    ''' </summary>
    Friend Const FromBinVehicleIdentificationNumberOLD As String = "VIN_FROM_BIN_0000"
    Friend Const FromBinVehicleIdentificationNumber As String = "_____VIN_BIN_0000"
    Friend Const SampleVehicleIdentificationNumberOLD As String = "VIN_SAMPLE_000000"
    Friend Const SampleVehicleIdentificationNumber As String = "_____VIN_SAM_0000"
    ''' <summary>
    ''' The demo placeholder has only the underscore-prefixed layout.
    ''' </summary>
    Friend Const DemoVehicleIdentificationNumber As String = "_____VIN_DEMO_000"

#End Region

End Class
