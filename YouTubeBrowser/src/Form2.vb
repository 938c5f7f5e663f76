''' <summary>
''' Player window: Form1 gives it the clicked result's title and the player's Movie address, then
''' tells the player to Play.
''' </summary>
Public Class Form2

End Class
