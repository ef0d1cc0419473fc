Option Strict On
Option Explicit On


Imports AlexaDeviceGenerator
Imports System.Runtime.InteropServices

Namespace Global.NetFwTypeLib
''' <summary>
''' COM interop declaration of the Windows Firewall policy interface, matched by its GUID; FWRule
''' casts the HNetCfg.FwPolicy2 object to it.
''' </summary>
<ComImport(), Guid("98325047-C671-4174-8D81-DEFCD3F03186"), TypeIdentifier()>
Public Interface INetFwPolicy2
#Region "Just this one property Needed!"
    ''' <summary>
    ''' DispId 7 binds Rules to that COM dispatch member.
    ''' </summary>
    <DispId(7)>
    ReadOnly Property Rules As <MarshalAs(UnmanagedType.Interface)> INetFwRules
#End Region
End Interface
End Namespace
