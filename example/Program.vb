''' <summary>
''' Starts the configuration dialog on an ExampleConfiguration and prints what it ends with.
''' </summary>
Module Program

    Sub Main()
        ' Both values are set on the types themselves, not on an instance, and are set once before
        ' the dialog is created; "English" in the list matches the default Language.
        StringFromFilePath.FileFilter = "Log files (*.log)|*.log|All files (*.*)|*.*"
        StringFromList.StringList = New List(Of String) From {"English", "Italiano", "Deutsch", "Français"}

        Dim configuration As New ExampleConfiguration()
        ' Fills in the defaults first, so Retries is 3 and OutOfRange starts False.
        configuration.Initialize(True)

        Using dialog As New frmPropertiesManagement With {
            .Configuration = configuration,
            .OutOfRangeTitle = "Out of range",
            .OutOfRangeMessage = String.Format("Retries must be from {0} to {1}.", ExampleConfiguration.MinimumRetries, ExampleConfiguration.MaximumRetries),
            .SetDefaultEnable = True,
            .SetDefaultTitle = "Default",
            .SetDefaultRequest = "Set every value back to its default?"}
            Console.WriteLine("DialogResult: " & dialog.ShowDialog().ToString())
        End Using

        ' Reads back the object handed to the dialog after the dialog is disposed, printing
        ' whatever the dialog left in it.
        Console.WriteLine("LogFile: " & configuration.LogFile)
        Console.WriteLine("DataFolder: " & configuration.DataFolder)
        Console.WriteLine("Language: " & configuration.Language)
        Console.WriteLine("Retries: " & configuration.Retries)
    End Sub

End Module
