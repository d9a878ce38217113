' Declares a COM disc recorder interface, matched by GUID, that selects a device by its unique ID
' string and reads back the active recorder's ID.
Namespace IMAPI2

<Global.System.Runtime.InteropServices.ComImportAttribute(), _
Global.System.Runtime.InteropServices.GuidAttribute("27354133-7F64-5B0F-8F00-5D77AFBE261E"), _
Global.System.Runtime.InteropServices.TypeIdentifierAttribute(), _
Global.System.Reflection.DefaultMemberAttribute("ActiveDiscRecorder")> _
Public Interface IDiscRecorder2
    ''' <summary>
    ''' DispId 262 fixes the dispatch slot for late-bound calls, and the ID is marshalled as a BStr.
    ''' </summary>
    <Global.System.Runtime.InteropServices.DispIdAttribute(262)> _
    Sub InitializeDiscRecorder(<Global.System.Runtime.InteropServices.InAttribute(), _
        Global.System.Runtime.InteropServices.MarshalAsAttribute(Global.System.Runtime.InteropServices.UnmanagedType.BStr)> _
        ByVal recorderUniqueId As String)

    ''' <summary>
    ''' DispId 0 makes this the default value, matching the DefaultMember attribute above.
    ''' </summary>
    <Global.System.Runtime.InteropServices.DispIdAttribute(0)> _
    ReadOnly Property ActiveDiscRecorder() As <Global.System.Runtime.InteropServices.MarshalAsAttribute(Global.System.Runtime.InteropServices.UnmanagedType.BStr)> String

End Interface
End Namespace
