''' <summary>
''' The benchmarking element's screen, opened from its introduction. It holds no data of its own.
''' </summary>
Public Class Benchmarking

End Class
