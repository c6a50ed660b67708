' Stands in for WIA (Windows Image Acquisition, the scanner interface, Interop.WIA).
' A plain stand-in for this project's runs under Mono: ShowAcquireImage lets the user pick an image
' file that stands for the scanned page, and ImageFile.SaveFile copies that file to the given path.
Namespace WIA

    Public Enum WiaDeviceType
        UnspecifiedDeviceType = 0
        ScannerDeviceType = 1
        CameraDeviceType = 2
        VideoDeviceType = 3
    End Enum

    Public Enum WiaImageIntent
        UnspecifiedIntent = 0
        ColorIntent = 1
        GrayscaleIntent = 2
        TextIntent = 4
    End Enum

    Public Enum WiaImageBias
        MinimizeSize = 65536
        MaximizeQuality = 131072
    End Enum

    Public Class ImageFile
        Private ReadOnly _source As String

        Friend Sub New(ByVal source As String)
            _source = source
        End Sub

        Public Sub SaveFile(ByVal Filename As String)
            IO.File.Copy(_source, Filename, True)
        End Sub
    End Class

    Public Class CommonDialog
        ' Returns Nothing when the user cancels, as WIA does when CancelError is False.
        Public Function ShowAcquireImage(Optional ByVal DeviceType As WiaDeviceType = WiaDeviceType.UnspecifiedDeviceType,
                                         Optional ByVal Intent As WiaImageIntent = WiaImageIntent.UnspecifiedIntent,
                                         Optional ByVal Bias As WiaImageBias = WiaImageBias.MaximizeQuality) As ImageFile
            Using dlg As New OpenFileDialog
                dlg.Title = "Scanned page"
                dlg.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif;*.tif;*.tiff|All files|*.*"
                If dlg.ShowDialog() <> DialogResult.OK OrElse dlg.FileName = "" Then Return Nothing
                Return New ImageFile(dlg.FileName)
            End Using
        End Function
    End Class

End Namespace
