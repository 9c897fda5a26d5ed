''' <summary>
''' Writes the images that the homepage shows beside it. They are the project's own resources,
''' read from My.Resources under the file name without its extension.
''' </summary>
Module embeddeditems
    Public Sub SaveToDisk(ByVal fileName As String, ByVal path As String)
        Dim picture As Image = CType(My.Resources.ResourceManager.GetObject(IO.Path.GetFileNameWithoutExtension(fileName)), Image)
        picture.Save(path, Imaging.ImageFormat.Png)
    End Sub
End Module
