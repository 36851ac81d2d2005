''' <summary>
''' The window shown while the program starts.
''' </summary>
Public NotInheritable Class GALVONORSplashScreen

End Class
