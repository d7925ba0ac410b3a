''' <summary>
''' Empty form class that declares no fields, handlers or methods.
''' </summary>
Public Class DownloadStatus_Dialog

End Class
