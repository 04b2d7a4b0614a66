Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class frmDestinatarioBusqueda
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("frmDestinatarioBusqueda", GetType(frmDestinatarioBusqueda).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Public Shared ReadOnly Property Correo_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Correo.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Public Shared ReadOnly Property dest_ID_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("dest_ID.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Public Shared ReadOnly Property DIRECCION_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("DIRECCION.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Point similar to .
        '''</summary>
        Public Shared ReadOnly Property Highlighter1_TrayLocation() As System.Drawing.Point
            Get
                Dim obj As Object = ResourceManager.GetObject("Highlighter1.TrayLocation", resourceCulture)
                Return CType(obj,System.Drawing.Point)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Public Shared ReadOnly Property Nombre_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Nombre.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Public Shared ReadOnly Property RFC_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("RFC.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to True.
        '''</summary>
        Public Shared ReadOnly Property Telefono_UserAddedColumn() As Boolean
            Get
                Dim obj As Object = ResourceManager.GetObject("Telefono.UserAddedColumn", resourceCulture)
                Return CType(obj,Boolean)
            End Get
        End Property
    End Class
End Namespace
