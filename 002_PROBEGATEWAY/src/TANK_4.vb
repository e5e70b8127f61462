''' <summary>
''' Placeholder for tank layout 4. No shape for it can be derived from the code: its callers use
''' only its Name ("TANK_4", matched against line 18 of a tank file), a parameterless New,
''' Visible/Show, storage in a Form array (tankcp) and Timer1.Enabled (Form1.4, Module1.2,
''' Module1.6, CUSTOM_TANKS). So it is the plainest form named TANK_4 with a Timer1, and Timer1
''' has no Tick handler.
''' </summary>
Public Class TANK_4

End Class
