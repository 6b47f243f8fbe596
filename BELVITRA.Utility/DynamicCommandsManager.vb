' Declares the data shapes for commands whose UI is built at run time. Each command carries a
' category, product-compatibility flags, images, handlers and layout data, and is kept in a
' command list held by the manager. Button and check-box subclasses store a click handler on the
' control itself. No logic appears here, only shared types and properties.
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Drawing


Friend Class DynamicCommandEnumerators


    ''' <summary>
    ''' Values are numbered implicitly from 0 in declaration order, so the "Level" numbers in the
    ''' comments are not the stored values: Edit is 3, not 1.
    ''' </summary>
    Friend Enum CommandCategoryEnum

        'Level 0
        File
        FileBase
        FileExtended

        'Level 1
        Edit
        EditBase
        EditExtended

        'Level 2
        View
        ViewBase
        ViewExtended

        'Level 3
        Smarty
        SmartyBase
        SmartyExtended

        'Level 4
        Compares
        ComparesBase

        'Level 5
        Tools
        ToolsBase

        'Level 6
        Help
        HelpBase

        'Level 7
        Separator
    End Enum

    ''' <summary>
    ''' Each product owns one bit, so combinations are made with Or and tested with And.
    ''' </summary>
    Friend Enum ProductCompatibilityEnum


        Basic = &H1
        Professional = &H2
        Evolution = &H4
        Junior = &H8

        BasicToProfessional = Basic Or Professional
        ''' <summary>
        ''' Basic Or Professional Or Evolution gives 1 Or 2 Or 4 = 7.
        ''' </summary>
        BasicToEvolution = BasicToProfessional Or Evolution
        ProfessionalToEvolution = Professional Or Evolution
        BasicToJunior = Basic Or Junior

        ''' <summary>
        ''' 7 Or 8 = 15, which sets every product bit.
        ''' </summary>
        All = BasicToEvolution Or Junior

    End Enum

End Class

Friend Class DynamicCommand

#Region "Command related members"

    Friend Property Name() As String
    Friend Property DisplayName() As String
    Friend Property ToolTipText() As String
    Friend Property Category() As DynamicCommandEnumerators.CommandCategoryEnum
    Friend Property SubCategory() As DynamicCommandEnumerators.CommandCategoryEnum
    Friend Property ProductCompatibility() As DynamicCommandEnumerators.ProductCompatibilityEnum
    Friend Property Image16x16() As Drawing.Image
    Friend Property Image24x24() As Drawing.Image
    ''' <summary>
    ''' These hold handler delegates rather than events, so subscribing them to a control is left to
    ''' the caller.
    ''' </summary>
    Friend Property OnClick() As EventHandler
    Friend Property OnMouseDown() As MouseEventHandler
    Friend Property OnMouseUp() As MouseEventHandler
    Friend Property Shortcut() As Shortcut
    Friend Property ShortcutString() As String
    Friend Property CellPosition() As TableLayoutPanelCellPosition
    Friend Property CheckOnClick() As Boolean
    Friend Property Controls() As List(Of Object)
    Friend Property HelpKeyword() As String
    Friend Property Enabled() As Boolean
    Friend Property OffsetTabIndex() As Integer

#End Region

End Class

Friend Class DynamicCommandButton : Inherits Button

#Region "Command"

    ''' <summary>
    ''' As an auto-property, the handler is not attached to the Click event by this class.
    ''' </summary>
    Friend Property OnClickEventHandler() As EventHandler

#End Region

End Class

Friend Class DynamicCommandCheckBoxButton : Inherits CheckBox

#Region "Command"

    Friend Property OnClickEventHandler() As EventHandler

#End Region

End Class


Friend Class DynamicCommandSeparationButton : Inherits Button

    Friend Property Orientation() As Orientation

End Class


Friend Class DynamicCommandList : Inherits List(Of DynamicCommand)

End Class

Friend Class DynamicCommandsManager

    ''' <summary>
    ''' An auto-property with no initializer, so it stays Nothing until assigned.
    ''' </summary>
    Friend Property Commands() As DynamicCommandList

End Class
