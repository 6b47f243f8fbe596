' Keeps one shared field that holds this class's own name.
Option Strict Off

Public Class XmlManagement

    ''' <summary>
    ''' Runs during type initialization, so the value is "XmlManagement".
    ''' </summary>
    Private Shared ReadOnly PROCEDURE_NAME As String =
    System.Reflection.MethodBase.GetCurrentMethod().ReflectedType().Name

End Class
