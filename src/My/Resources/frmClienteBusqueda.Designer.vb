Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class frmClienteBusqueda
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("frmClienteBusqueda", GetType(frmClienteBusqueda).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property bloqueado_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("bloqueado.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Calle_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Calle.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property cli_ID_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("cli_ID.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Codigo_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Codigo.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Colonia_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Colonia.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Condicion_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Condicion.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Correo_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Correo.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property CP_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("CP.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Estado_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Estado.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property ListaPrecios_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("ListaPrecios.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Localidad_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Localidad.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Municipio_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Municipio.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property NoExt_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("NoExt.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property NoInt_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("NoInt.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Nombre_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Nombre.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Pais_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Pais.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Referencia_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Referencia.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property RFC_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("RFC.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property Telefono_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Telefono.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        Public Shared ReadOnly Property tipo_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("tipo.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
    End Class
End Namespace
