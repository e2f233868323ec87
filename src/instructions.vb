''' <summary>
''' Holds no code; the help button opens it, titled Instructions.
''' </summary>
Public Class instructions

End Class
