' Exposes the same recorder COM interface in this namespace, carrying only the active recorder
' property.
Namespace IMAPI2FS
''' <summary>
''' Sharing the GUID with the IMAPI2 copy lets the runtime treat both as one interface type.
''' </summary>
<Global.System.Runtime.InteropServices.ComImportAttribute(), _
Global.System.Runtime.InteropServices.GuidAttribute("27354133-7F64-5B0F-8F00-5D77AFBE261E"), _
Global.System.Runtime.InteropServices.TypeIdentifierAttribute(), _
Global.System.Reflection.DefaultMemberAttribute("ActiveDiscRecorder")> _
Public Interface IDiscRecorder2
    <Global.System.Runtime.InteropServices.DispIdAttribute(0)> _
    ReadOnly Property ActiveDiscRecorder() As <Global.System.Runtime.InteropServices.MarshalAsAttribute(Global.System.Runtime.InteropServices.UnmanagedType.BStr)> String

End Interface
End Namespace
