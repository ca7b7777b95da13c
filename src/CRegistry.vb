''' <summary>
''' Declares the public class CRegistry; this declaration adds no members.
''' </summary>
Public Class CRegistry

End Class
