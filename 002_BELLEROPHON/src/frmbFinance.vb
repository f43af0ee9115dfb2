''' <summary>
''' Declares a public class whose body here holds no members.
''' </summary>
Public Class frmbFinance

End Class
