''' <summary>Base of the appraisal services (reports, expert opinions, certificates): works whose line name may change until the order is posted.</summary>
Public MustInherit Class GoodOcenca
    Inherits Good
    Public Overrides Function AllowEditName(ore As OrderEntry) As Boolean
        Return ore.Parent Is Nothing OrElse Not ore.Parent.Completed
    End Function
    Public Overrides ReadOnly Property EntryType As EntryTypes = EntryTypes.etWork
End Class
