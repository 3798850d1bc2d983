''' <summary>
''' Stand-in for the rtaGlassEffectsLib glass-effect library, which draws Windows' glass frame on a
''' form. There is no glass here, and the program only creates the object, so it does nothing.
''' </summary>
Public Class rtaGlassEffect
End Class
