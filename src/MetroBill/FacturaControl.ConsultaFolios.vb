Imports System.ComponentModel

Namespace MetroBill
Partial Public Class FacturaControl

    ''' <summary>
    ''' DoWork of backgroundWorker1 (wired in New): asks the web service for the folio counters
    ''' off the UI thread; backgroundWorker1_RunWorkerCompleted then draws the bar.
    ''' </summary>
    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        actualizar_folios()
    End Sub

End Class
End Namespace
