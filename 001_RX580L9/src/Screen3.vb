''' <summary>
''' Declares the public class Screen3 with no members here.
''' </summary>
Public Class Screen3

End Class
