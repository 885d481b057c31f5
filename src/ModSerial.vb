' Stand-in: sul palmare GetDeviceID leggeva l'identificativo del dispositivo; questa versione
' desktop non ha una chiamata simile, quindi al suo posto si usa il nome della macchina.
Module ModSerial
    Public Function GetDeviceID() As String
        Return Environment.MachineName
    End Function
End Module
