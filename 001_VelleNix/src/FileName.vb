''' <summary>
''' Declares the type FileName in VelleNix with no members.
''' </summary>
Public Class FileName

End Class
