''' <summary>
''' The TTS settings saved as MySettings.xml; fvoice is -1 until a voice has been saved.
''' </summary>
Public Class PlayerClass
    Public fvoice As Integer = -1
    Public slidevolume As Integer
    Public Sliderate As Integer
End Class
