''' <summary>
''' Declares a public class with no members, so its instances hold no state or behavior.
''' </summary>
Public Class SnapshotData

End Class
