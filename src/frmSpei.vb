''' <summary>
''' Holds one string and exposes it to callers only through a read-only property.
''' </summary>
Public Class frmSpei
    ''' <summary>
    ''' Remains Nothing until assigned from within the class.
    ''' </summary>
    Dim strCadenaOriginal As String
    Public ReadOnly Property _CadenaOriginal() As String
        Get
            Return Me.strCadenaOriginal
        End Get
    End Property

End Class
