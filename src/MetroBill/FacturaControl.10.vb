Imports System.ComponentModel

Namespace MetroBill
Partial Public Class FacturaControl

    ''' <summary>
    ''' DoWork of backgroundWorker1 (wired in New): asks the web service for the folio counters.
    ''' </summary>
    Private Sub bh(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        actualizar_folios()
    End Sub

    ''' <summary>
    ''' RunWorkerCompleted of backgroundWorker1 (wired in New): draws the bar from the counters.
    ''' </summary>
    Private Sub bi(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        backgroundWorker1_RunWorkerCompleted(sender, e)
    End Sub

End Class
End Namespace
