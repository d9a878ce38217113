' Lists file-system types as distinct bit values, so a set of them fits in one integer.
Namespace IMAPI2FS
<Global.System.Runtime.InteropServices.TypeIdentifierAttribute("2c941fd0-975b-59be-a960-9a2a262853a5", "IMAPI2FS.FsiFileSystems")>  _
Public Enum FsiFileSystems
    FsiFileSystemNone = 0 '0x0  
    FsiFileSystemISO9660 = 1 '0x1  
    ''' <summary>
    ''' Or-ing ISO9660 and Joliet gives 3.
    ''' </summary>
    FsiFileSystemJoliet = 2 '0x2  
    FsiFileSystemUDF = 4 '0x4  
    FsiFileSystemUnknown = 1073741824 '0x40000000  
End Enum
End Namespace
