''' <summary>
''' Declares a public class that adds no members or behavior.
''' </summary>
Public Class SimConnectForm

End Class
