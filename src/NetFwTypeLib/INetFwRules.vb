Imports System.Runtime.InteropServices

Namespace Global.NetFwTypeLib
''' <summary>
''' The firewall's rule collection: rules are added as INetFwRule objects and removed by their Name.
''' </summary>
<ComImport(), Guid("9C4C6277-5027-441E-AFAE-CA1F542DA009"), TypeIdentifier()>
Public Interface INetFwRules
    <DispId(2)>
    Sub Add(<[In], MarshalAs(UnmanagedType.Interface)> rule As INetFwRule)
    <DispId(3)>
    Sub Remove(<[In], MarshalAs(UnmanagedType.BStr)> Name As String)
End Interface
End Namespace
