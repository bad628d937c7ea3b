' Declares an empty public class with no members or behavior.
Option Strict On
Option Explicit On
Public Class LoopData
End Class
