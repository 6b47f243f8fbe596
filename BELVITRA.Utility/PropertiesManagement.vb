''' <summary>
''' Serializable abstract base whose subclasses must implement Initialize; it also carries an
''' OutOfRange flag.
''' </summary>
<Serializable()> _
Friend MustInherit Class PropertiesManagement

    Friend MustOverride Sub Initialize(ByVal InAnyCase As Boolean)
    Friend Property OutOfRange() As Boolean

End Class
