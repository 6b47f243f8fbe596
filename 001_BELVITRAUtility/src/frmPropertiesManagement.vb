Friend Class frmPropertiesManagement
    Friend Property OutOfRangeTitle As String
    Friend Property OutOfRangeMessage As String
    Friend Property SetDefaultEnable As Boolean
    Friend Property SetDefaultTitle As String
    Friend Property SetDefaultRequest As String
    Friend Property DesktopScale As PointF
    Friend Property ApplicationScale As PointF
    ''' <summary>
    ''' Typed as the abstract base, so any derived configuration class can be assigned.
    ''' </summary>
    Friend Property Configuration As PropertiesManagement
End Class
