''' <summary>
''' Declares the public class Screen1 with no members here.
''' </summary>
Public Class Screen1

End Class
