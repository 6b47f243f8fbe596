''' <summary>
''' Groups shared enumerations; the generation enum fixes its two members to the explicit values 1
''' and 2.
''' </summary>
Module modEnumerators
    Friend Enum SmartyGenerationEnum
        Smarty1G = &H1
        Smarty2G = &H2
    End Enum

End Module
