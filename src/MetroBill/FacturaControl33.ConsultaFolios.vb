Imports System.ComponentModel

Namespace MetroBill
Partial Public Class FacturaControl33

    ''' <summary>
    ''' Asks the web service for the folio counters off the UI thread; RunWorkerCompleted draws
    ''' the bar.
    ''' </summary>
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        actualizar_folios()
    End Sub

End Class
End Namespace
