''' <summary>
''' Shared segmentation settings, starting as type "None" with an empty option string.
''' </summary>
Module OutputOptions
    Public TypeOfSegmentation As String = "None"
    Public SegmentOptionString As String = ""
End Module
