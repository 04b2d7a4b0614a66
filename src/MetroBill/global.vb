Imports DevComponents.DotNetBar
Imports MetroBill
Namespace MetroBill
''' <summary>
''' Holds the three commands one screen binds to its new, save and cancel buttons. It only stores
''' references, so whatever is assigned here is what the screen runs.
''' </summary>
Public Class DocumentCommands
    ''' <summary>
    ''' Sets nothing, so New, Save and Cancel all read as Nothing until the owner assigns them. A
    ''' screen that runs a command before that gets a null reference.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' New is a reserved word in Visual Basic, so the brackets are required here, and callers may
    ''' need them too, as .[New], wherever the name could be read as the keyword.
    ''' </summary>
    Public Property [New]() As Command
        Get
            ' Returns the field unchanged. Nothing is created on first read, so a read before any
            ' assignment yields Nothing rather than a fresh Command.
            Return m_New
        End Get
        Set(ByVal value As Command)
            ' Stores the value with no check and raises no event. Assigning Nothing clears the
            ' slot, and code that already read the previous Command still holds that one.
            m_New = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing, and no default Command is created for it.
    ''' </summary>
    Private m_New As Command
    ''' <summary>
    ''' Has the same shape as [New] but needs no brackets, because Save is not a reserved word in
    ''' Visual Basic.
    ''' </summary>
    Public Property Save() As Command
        Get
            ' Returns whatever Command was last assigned, or Nothing if none has been.
            Return m_Save
        End Get
        Set(ByVal value As Command)
            ' Overwrites any earlier Save command. The last assignment wins, so if two places set
            ' it, the later one decides what the screen's save action runs.
            m_Save = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing, like m_New.
    ''' </summary>
    Private m_Save As Command
    ''' <summary>
    ''' Cancel is not a reserved word either, so unlike [New] it is declared and called without
    ''' brackets.
    ''' </summary>
    Public Property Cancel() As Command
        Get
            ' No default is supplied. A screen either checks for Nothing or relies on its owner
            ' having assigned Cancel first.
            Return m_Cancel
        End Get
        Set(ByVal value As Command)
            ' Assigning the same Command twice just rewrites the same reference, so repeated
            ' wiring of one screen is harmless.
            m_Cancel = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing, like m_New.
    ''' </summary>
    Private m_Cancel As Command
End Class
''' <summary>
''' One DocumentCommands group per catalogue, document, payroll or settings screen, plus five
''' standalone commands at the end. Every property is public and bound by name from the screens, so
''' renaming one must be matched at every place that reads it.
''' </summary>
Public Class MetroBillCommands
    ''' <summary>
    ''' The setter replaces the whole group. Code that read the old group and kept it still holds
    ''' the old instance and will not see commands set on the new one.
    ''' </summary>
    Public Property ClientCommands() As DocumentCommands
        Get
            ' DocumentCommands is a class, so the getter hands out the live group held in this
            ' field. An assignment such as ClientCommands.Save = x changes that group, and every
            ' later reader of ClientCommands sees x.
            Return m_ClientCommands
        End Get
        Set(ByVal value As DocumentCommands)
            ' Accepts Nothing. After that, ClientCommands.Save raises a NullReferenceException,
            ' because the member access goes through an empty field.
            m_ClientCommands = value
        End Set
    End Property
    ''' <summary>
    ''' Each field gets its own DocumentCommands instance when MetroBillCommands is built, so a
    ''' group property never reads as Nothing unless a setter assigns it. No two screens share a
    ''' group, so assigning ClientCommands.Save leaves every other screen's Save untouched. Only the
    ''' group exists at this point; its three commands are still Nothing.
    ''' </summary>
    Private m_ClientCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Commands are grouped by screen rather than by action. The save action for this screen is
    ''' ProveedoresCommands.Save, and no Save is shared between screens.
    ''' </summary>
    Public Property ProveedoresCommands() As DocumentCommands
        Get
            Return m_ProveedoresCommands
        End Get
        Set(ByVal value As DocumentCommands)
            ' Replacing the group here drops any New, Save or Cancel already wired on the old
            ' instance, unless the caller copies them across.
            m_ProveedoresCommands = value
        End Set
    End Property
    ''' <summary>
    ''' The class declares no constructor, so its implicit one runs every field initializer like
    ''' this before any code can read a property. Each group therefore already exists at first
    ''' access.
    ''' </summary>
    Private m_ProveedoresCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' This group is kept apart from ProveedoresCommands. The two start out identical, but commands
    ''' set on one never appear on the other.
    ''' </summary>
    Public Property VendedoresCommands() As DocumentCommands
        Get
            Return m_VendedoresCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_VendedoresCommands = value
        End Set
    End Property
    ''' <summary>
    ''' Building one MetroBillCommands creates 52 DocumentCommands instances, one per group field.
    ''' That gives 52 × 3 = 156 command slots, all Nothing until a screen's owner fills them.
    ''' </summary>
    Private m_VendedoresCommands As DocumentCommands = New DocumentCommands()
    Public Property BancosCommands() As DocumentCommands
        Get
            Return m_BancosCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_BancosCommands = value
        End Set
    End Property
    ''' <summary>
    ''' Initializers run in declaration order, but none reads another field, so reordering these
    ''' declarations does not change any starting value.
    ''' </summary>
    Private m_BancosCommands As DocumentCommands = New DocumentCommands()
    Public Property UnidadesMedidaCommands() As DocumentCommands
        Get
            Return m_UnidadesMedidaCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_UnidadesMedidaCommands = value
        End Set
    End Property
    Private m_UnidadesMedidaCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Starts with an empty group whose New, Save and Cancel read as Nothing, like every other
    ''' group property.
    ''' </summary>
    Public Property PercepcionesCommands() As DocumentCommands
        Get
            Return m_PercepcionesCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_PercepcionesCommands = value
        End Set
    End Property
    ''' <summary>
    ''' Holds its own instance, so wiring this group's Save leaves OtrospagosCommands and
    ''' DeduccionesCommands untouched.
    ''' </summary>
    Private m_PercepcionesCommands As DocumentCommands = New DocumentCommands()
    Public Property OtrospagosCommands() As DocumentCommands
        Get
            Return m_OtrospagosCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_OtrospagosCommands = value
        End Set
    End Property
    Private m_OtrospagosCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Assigning a whole new group through this setter is allowed, but the replacement must itself
    ''' not be Nothing if screens read .Save without checking.
    ''' </summary>
    Public Property JornadasCommands() As DocumentCommands
        Get
            Return m_JornadasCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_JornadasCommands = value
        End Set
    End Property
    ''' <summary>
    ''' Same initializer pattern. Without New DocumentCommands() here, PeriodicidadCommands would
    ''' read as Nothing, as the standalone commands do.
    ''' </summary>
    Private m_JornadasCommands As DocumentCommands = New DocumentCommands()
    Public Property PeriodicidadCommands() As DocumentCommands
        Get
            Return m_PeriodicidadCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_PeriodicidadCommands = value
        End Set
    End Property
    Private m_PeriodicidadCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' A different group from TypeProductCommands and PricesCommands, so commands for one screen
    ''' never leak into another.
    ''' </summary>
    Public Property ProductCommands() As DocumentCommands
        Get
            Return m_ProductCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ProductCommands = value
        End Set
    End Property
    ''' <summary>
    ''' A fresh instance per MetroBillCommands object. Two MetroBillCommands objects each carry
    ''' their own ProductCommands.
    ''' </summary>
    Private m_ProductCommands As DocumentCommands = New DocumentCommands()
    Public Property EnterpriseCommands() As DocumentCommands
        Get
            Return m_EnterpriseCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_EnterpriseCommands = value
        End Set
    End Property
    Private m_EnterpriseCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Each group slot is a plain Command reference. The group never runs its commands itself; the
    ''' screen that reads them does.
    ''' </summary>
    Public Property MethodPaymentCommands() As DocumentCommands
        Get
            Return m_MethodPaymentCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_MethodPaymentCommands = value
        End Set
    End Property
    Private m_MethodPaymentCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Separate from NewInvoive33Commands and CartaPorteCommands as well. Setting
    ''' InvoiceCommands.Save does not wire the save action of either.
    ''' </summary>
    Public Property InvoiceCommands() As DocumentCommands
        Get
            Return m_InvoiceCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_InvoiceCommands = value
        End Set
    End Property
    ''' <summary>
    ''' Kept apart from InvoiceCommandsEnt and EditInvoiceCommands by its own instance, even though
    ''' the property names overlap.
    ''' </summary>
    Private m_InvoiceCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' The name is used exactly as spelled, because callers bind to it. Its group starts empty,
    ''' like the rest.
    ''' </summary>
    Public Property NewInvoive33Commands() As DocumentCommands
        Get
            Return m_NewInvoive33Commands
        End Get
        Set(ByVal value As DocumentCommands)
            m_NewInvoive33Commands = value
        End Set
    End Property
    Private m_NewInvoive33Commands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Has its own group, so the three slots here are independent of every invoice group above.
    ''' </summary>
    Public Property CartaPorteCommands() As DocumentCommands
        Get
            Return m_CartaPorteCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_CartaPorteCommands = value
        End Set
    End Property
    Private m_CartaPorteCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' The setter accepts any DocumentCommands, including one already used by another property. In
    ''' that case both properties read and change the same three commands.
    ''' </summary>
    Public Property GenerarNominaCommands() As DocumentCommands
        Get
            Return m_GenerarNominaCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_GenerarNominaCommands = value
        End Set
    End Property
    Private m_GenerarNominaCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' The name carries the suffix Ent, so code that searches for InvoiceCommands by prefix also
    ''' matches this property and must tell the two apart.
    ''' </summary>
    Public Property InvoiceCommandsEnt() As DocumentCommands
        Get
            Return m_InvoiceCommandsEnt
        End Get
        Set(ByVal value As DocumentCommands)
            m_InvoiceCommandsEnt = value
        End Set
    End Property
    ''' <summary>
    ''' A separate group from InvoiceCommands and EditInvoiceCommands, so commands assigned to one
    ''' are not visible through the others.
    ''' </summary>
    Private m_InvoiceCommandsEnt As DocumentCommands = New DocumentCommands()
    Public Property EditInvoiceCommands() As DocumentCommands
        Get
            Return m_EditInvoiceCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_EditInvoiceCommands = value
        End Set
    End Property
    Private m_EditInvoiceCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Stores the same three slots as the document groups, so a settings screen can use the New,
    ''' Save and Cancel pattern unchanged.
    ''' </summary>
    Public Property SMTPCommands() As DocumentCommands
        Get
            Return m_SMTPCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_SMTPCommands = value
        End Set
    End Property
    Private m_SMTPCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Starts empty. Whatever the owner assigns here is exactly what this screen runs.
    ''' </summary>
    Public Property SupportTicketCommands() As DocumentCommands
        Get
            Return m_SupportTicketCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_SupportTicketCommands = value
        End Set
    End Property
    Private m_SupportTicketCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' UsersCommands, PermissionsCommands and ProfilesCommands are three separate groups. Wiring
    ''' one does not wire the others.
    ''' </summary>
    Public Property UsersCommands() As DocumentCommands
        Get
            Return m_UsersCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_UsersCommands = value
        End Set
    End Property
    Private m_UsersCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Distinct from ImportCommands and ImportacionXmlsCommands. Three import-related groups exist,
    ''' each with its own New, Save and Cancel.
    ''' </summary>
    Public Property ImportBDCommands() As DocumentCommands
        Get
            Return m_ImportBDCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ImportBDCommands = value
        End Set
    End Property
    Private m_ImportBDCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Reads through this property always reach m_ImportacionXmlsCommands. The field is private, so
    ''' outside code can change it only via this setter.
    ''' </summary>
    Public Property ImportacionXmlsCommands() As DocumentCommands
        Get
            Return m_ImportacionXmlsCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ImportacionXmlsCommands = value
        End Set
    End Property
    Private m_ImportacionXmlsCommands As DocumentCommands = New DocumentCommands()
    Public Property PermissionsCommands() As DocumentCommands
        Get
            Return m_PermissionsCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_PermissionsCommands = value
        End Set
    End Property
    Private m_PermissionsCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Plain storage: the getter adds no lazy creation and the setter adds no validation, matching
    ''' every other group.
    ''' </summary>
    Public Property ScriptCommands() As DocumentCommands
        Get
            Return m_ScriptCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ScriptCommands = value
        End Set
    End Property
    Private m_ScriptCommands As DocumentCommands = New DocumentCommands()
    Public Property ConnectorCommands() As DocumentCommands
        Get
            Return m_ConnectorCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ConnectorCommands = value
        End Set
    End Property
    Private m_ConnectorCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Starts as a fresh group. A screen reading PrintersCommands.Save before wiring gets Nothing,
    ''' not an exception.
    ''' </summary>
    Public Property PrintersCommands() As DocumentCommands
        Get
            Return m_PrintersCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_PrintersCommands = value
        End Set
    End Property
    Private m_PrintersCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Follows the same two-part pattern of a public property backed by an initialized private
    ''' field.
    ''' </summary>
    Public Property ContabilidadCommands() As DocumentCommands
        Get
            Return m_ContabilidadCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ContabilidadCommands = value
        End Set
    End Property
    Private m_ContabilidadCommands As DocumentCommands = New DocumentCommands()

    ''' <summary>
    ''' Like the other groups, this one is replaced only through the setter. The getter never
    ''' rebuilds it.
    ''' </summary>
    Public Property CorteCommands() As DocumentCommands
        Get
            Return m_CorteCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_CorteCommands = value
        End Set
    End Property
    Private m_CorteCommands As DocumentCommands = New DocumentCommands()

    Public Property LeyendasCommands() As DocumentCommands
        Get
            Return m_LeyendasCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_LeyendasCommands = value
        End Set
    End Property
    Private m_LeyendasCommands As DocumentCommands = New DocumentCommands()

    ''' <summary>
    ''' RegimesCommands and RegimenEmpleadoCommands are separate groups despite their similar names.
    ''' </summary>
    Public Property RegimesCommands() As DocumentCommands
        Get
            Return m_RegimesCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_RegimesCommands = value
        End Set
    End Property
    Private m_RegimesCommands As DocumentCommands = New DocumentCommands()

    ''' <summary>
    ''' Has its own field and instance. Swapping RegimesCommands has no effect here.
    ''' </summary>
    Public Property RegimenEmpleadoCommands() As DocumentCommands
        Get
            Return m_RegimenEmpleadoCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_RegimenEmpleadoCommands = value
        End Set
    End Property
    Private m_RegimenEmpleadoCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' EmpleadosCommands, PuestosCommands and DepartamentosCommands each hold their own group, so
    ''' each screen is wired independently.
    ''' </summary>
    Public Property EmpleadosCommands() As DocumentCommands
        Get
            Return m_EmpleadosCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_EmpleadosCommands = value
        End Set
    End Property
    Private m_EmpleadosCommands As DocumentCommands = New DocumentCommands()
    Public Property PuestosCommands() As DocumentCommands
        Get
            Return m_PuestosCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_PuestosCommands = value
        End Set
    End Property
    Private m_PuestosCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Assigning IncapacidadesCommands.Cancel affects only the screen that reads this group.
    ''' </summary>
    Public Property IncapacidadesCommands() As DocumentCommands
        Get
            Return m_IncapacidadesCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_IncapacidadesCommands = value
        End Set
    End Property
    Private m_IncapacidadesCommands As DocumentCommands = New DocumentCommands()
    Public Property DepartamentosCommands() As DocumentCommands
        Get
            Return m_DepartamentosCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_DepartamentosCommands = value
        End Set
    End Property
    Private m_DepartamentosCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Paired by pattern with PercepcionesCommands but backed by its own instance, so the two never
    ''' share commands.
    ''' </summary>
    Public Property DeduccionesCommands() As DocumentCommands
        Get
            Return m_DeduccionesCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_DeduccionesCommands = value
        End Set
    End Property
    Private m_DeduccionesCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Separate from ProductCommands. A screen that binds to TypeProductCommands must have this
    ''' group's slots assigned, not ProductCommands'.
    ''' </summary>
    Public Property TypeProductCommands() As DocumentCommands
        Get
            Return m_TypeProductCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_TypeProductCommands = value
        End Set
    End Property
    Private m_TypeProductCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Starts empty like the others. Its three commands read as Nothing until assigned.
    ''' </summary>
    Public Property TypeCFDICommands() As DocumentCommands
        Get
            Return m_TypeCFDICommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_TypeCFDICommands = value
        End Set
    End Property
    Private m_TypeCFDICommands As DocumentCommands = New DocumentCommands()
    Public Property PayConditionsCommands() As DocumentCommands
        Get
            Return m_PayConditionsCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_PayConditionsCommands = value
        End Set
    End Property
    Private m_PayConditionsCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' A setter call with Nothing leaves LicenseCommands empty, and any later .Save access through
    ''' it throws.
    ''' </summary>
    Public Property LicenseCommands() As DocumentCommands
        Get
            Return m_LicenseCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_LicenseCommands = value
        End Set
    End Property
    Private m_LicenseCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' The shortest of the import-related names. Take care not to confuse it with ImportBDCommands
    ''' when wiring.
    ''' </summary>
    Public Property ImportCommands() As DocumentCommands
        Get
            Return m_ImportCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ImportCommands = value
        End Set
    End Property
    Private m_ImportCommands As DocumentCommands = New DocumentCommands()
    Public Property StampCommands() As DocumentCommands
        Get
            Return m_StampCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_StampCommands = value
        End Set
    End Property
    Private m_StampCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Same pattern: a public property over a private field initialized with its own
    ''' DocumentCommands.
    ''' </summary>
    Public Property ConstructoresCommands() As DocumentCommands
        Get
            Return m_ConstructoresCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ConstructoresCommands = value
        End Set
    End Property
    Private m_ConstructoresCommands As DocumentCommands = New DocumentCommands()
    Public Property PricesCommands() As DocumentCommands
        Get
            Return m_PricesCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_PricesCommands = value
        End Set
    End Property
    Private m_PricesCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Starts empty. Its New, Save and Cancel stay Nothing until assigned.
    ''' </summary>
    Public Property WizardCommands() As DocumentCommands
        Get
            Return m_WizardCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_WizardCommands = value
        End Set
    End Property
    Private m_WizardCommands As DocumentCommands = New DocumentCommands()
    Public Property ManualCommands() As DocumentCommands
        Get
            Return m_ManualCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ManualCommands = value
        End Set
    End Property
    Private m_ManualCommands As DocumentCommands = New DocumentCommands()
    Public Property VideoCommands() As DocumentCommands
        Get
            Return m_VideoCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_VideoCommands = value
        End Set
    End Property
    Private m_VideoCommands As DocumentCommands = New DocumentCommands()
    Public Property ProfilesCommands() As DocumentCommands
        Get
            Return m_ProfilesCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ProfilesCommands = value
        End Set
    End Property
    Private m_ProfilesCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' Has its own group, so wiring the login screen's Save affects no other screen.
    ''' </summary>
    Public Property LoginCommands() As DocumentCommands
        Get
            Return m_LoginCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_LoginCommands = value
        End Set
    End Property
    Private m_LoginCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' POSCommands is independent of InvoiceCommands. Commands set for one screen are not visible
    ''' through the other.
    ''' </summary>
    Public Property POSCommands() As DocumentCommands
        Get
            Return m_POSCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_POSCommands = value
        End Set
    End Property
    Private m_POSCommands As DocumentCommands = New DocumentCommands()
    ''' <summary>
    ''' The last group. A new group added after it needs both a property and a field initialized
    ''' with New DocumentCommands(); otherwise it reads as Nothing, as the standalone commands do.
    ''' </summary>
    Public Property ImpuestosLocalesCommands() As DocumentCommands
        Get
            Return m_ImpuestosLocalesCommands
        End Get
        Set(ByVal value As DocumentCommands)
            m_ImpuestosLocalesCommands = value
        End Set
    End Property
    Private m_ImpuestosLocalesCommands As DocumentCommands = New DocumentCommands()

    ''' <summary>
    ''' Backed by m_SlideStartControl, so the property and field names differ; search for both when
    ''' tracing where this command is set or read.
    ''' </summary>
    Public Property ToggleStartControl() As Command
        Get
            ' A read before any assignment returns Nothing, so a control bound to
            ' ToggleStartControl has no command until the owner sets one through this setter.
            Return m_SlideStartControl
        End Get
        Set(ByVal value As Command)
            ' Writes the differently named field. Renaming either the property or
            ' m_SlideStartControl leaves the other name as it is.
            m_SlideStartControl = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the group fields, the five standalone commands have no initializer and stay Nothing
    ''' until assigned.
    ''' </summary>
    Private m_SlideStartControl As Command

    ''' <summary>
    ''' A single Command rather than a DocumentCommands group, so there is no New, Save or Cancel
    ''' split and callers use it directly.
    ''' </summary>
    Public Property ChangeMetroTheme() As Command
        Get
            Return m_ChangeMetroTheme
        End Get
        Set(ByVal value As Command)
            m_ChangeMetroTheme = value
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing until assigned, so readers of ChangeMetroTheme get Nothing before the owner
    ''' wires it.
    ''' </summary>
    Private m_ChangeMetroTheme As Command

    ''' <summary>
    ''' Another standalone Command, read and written directly with no group in between.
    ''' </summary>
    Public Property GettingStartedCommand() As Command
        Get
            Return m_GettingStartedCommand
        End Get
        Set(ByVal value As Command)
            m_GettingStartedCommand = value
        End Set
    End Property
    Private m_GettingStartedCommand As Command

    ''' <summary>
    ''' A single reference, so every place that reads NotImplemented after it is set gets that same
    ''' Command.
    ''' </summary>
    Public Property NotImplemented() As Command
        Get
            Return m_NotImplemented
        End Get
        Set(ByVal value As Command)
            m_NotImplemented = value
        End Set
    End Property
    ''' <summary>
    ''' Declared without an initializer, so it reads as Nothing until the setter runs.
    ''' </summary>
    Private m_NotImplemented As Command

    ''' <summary>
    ''' Inside this class, the bare name DevComponents resolves to this property and hides the
    ''' DevComponents namespace. Any type named through that namespace here has to be written with
    ''' Global. or reached through the existing Imports.
    ''' </summary>
    Public Property DevComponents() As Command
        Get
            ' Returns the stored Command. Reaching the namespace from inside this class instead
            ' needs the Global qualifier.
            Return m_DevComponents
        End Get
        Set(ByVal value As Command)
            ' Plain assignment with no check. Assigning Nothing clears this command for every
            ' later reader.
            m_DevComponents = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as Nothing, like the other standalone commands.
    ''' </summary>
    Private m_DevComponents As Command
End Class
End Namespace
