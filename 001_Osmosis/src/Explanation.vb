''' <summary>
''' Window that cmdExplanation opens; its Label1 text names lame.exe.
''' </summary>
Public Class Explanation

End Class
