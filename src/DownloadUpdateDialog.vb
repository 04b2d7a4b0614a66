Partial Friend Class DownloadUpdateDialog
End Class
