''' <summary>
''' Tasks of the SAT bulk download log (DescargaMasivaXML.TablaLog, column ID); frmDescargaCFDI
''' shows an icon for each.
''' </summary>
Public Enum EventoXML As Integer
    Buscando = 1
    Validando = 2
    Recibido = 3
    Descargado = 4
    Cancelado = 5
End Enum

''' <summary>
''' Editions as CartaPorteControl names them (My.Settings.TipoVersion). RC is the free edition, 1,
''' which caps the concept lines as the other invoice screens do for TipoVersion 1.
''' </summary>
Public Enum enuVersion As Integer
    RC = 1
End Enum

''' <summary>
''' Document classifications, the clas_ID of cat_clasificacion (as clsEvlaFen.clasificacion_comprobante:
''' 5 is Carta porte).
''' </summary>
Public Enum enuTipoDocumento As Integer
    CartaPorte = 5
End Enum

''' <summary>
''' Report kinds for frmReportes.Reporte, following frmReportes.TipoDeReporte (1 to 5).
''' </summary>
Public Enum ENReportes As Integer
    CartaPorte = 6
End Enum
