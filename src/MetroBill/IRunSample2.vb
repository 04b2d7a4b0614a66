' Requires implementers to expose a settable DevComponents DotNetBar Command.
Option Strict Off
Option Explicit On

Namespace MetroBill
    
    '''<remarks/>
    Public Interface IRunSample2
        
        Property RunSampleCommand() As DevComponents.DotNetBar.Command
    End Interface
End Namespace
