''' <summary>
''' Holds a single public string constant, visible throughout the project.
''' </summary>
Module Variables
    Public Const tempName = "VelleNix"
End Module
