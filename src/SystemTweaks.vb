''' <summary>
''' Declares the SystemTweaks class, whose body here holds no members of its own.
''' </summary>
Public Class SystemTweaks

End Class
