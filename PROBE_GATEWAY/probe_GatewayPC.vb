''' <summary>
''' Splash screen (My.Application.SplashScreen): a borderless window in the middle of the screen
''' with the program name, shown while Form1 loads.
''' </summary>
Public Class probe_GatewayPC

End Class
