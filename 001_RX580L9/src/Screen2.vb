''' <summary>
''' Declares the public class Screen2 with no members here.
''' </summary>
Public Class Screen2

End Class
