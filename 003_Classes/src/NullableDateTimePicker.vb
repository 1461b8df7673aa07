''' <summary>
''' The nullable date picker under the plain name that FrmCarsData gives it: the Hijri/Gregorian
''' picker NullableDateTimePicker1.
''' </summary>
Public Class NullableDateTimePicker
    Inherits NullableDateTimePicker1
End Class
