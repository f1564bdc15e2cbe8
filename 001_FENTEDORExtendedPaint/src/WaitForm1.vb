''' <summary>
''' The wait form the SplashScreenManager shows while a project opens: a caption and a running bar.
''' </summary>
Public Class WaitForm1
End Class
