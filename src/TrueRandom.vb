''' <summary>
''' frmMain and frmHat each create one of these and call nothing on it; their draws and shuffles
''' use System.Random.
''' </summary>
Public Class TrueRandom
End Class
