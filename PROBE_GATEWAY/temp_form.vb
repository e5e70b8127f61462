''' <summary>
''' Temperature chart window. Form1 shows it (Temp. Sensor button), sets the Y axis scale and the
''' title of MSChart3 for Celsius or Fahrenheit, and tempSensor() draws the samples into it.
''' </summary>
Public Class temp_form

End Class
