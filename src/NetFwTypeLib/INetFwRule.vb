Imports System.Runtime.InteropServices

Namespace Global.NetFwTypeLib
''' <summary>
''' COM interface of a Windows Firewall rule. The Guid must equal that interface's identifier, and
''' TypeIdentifier lets this declaration stand in for the same type from the firewall type library.
''' </summary>
<ComImport(), Guid("AF230D27-BABA-4E42-ACED-F524F22CFCE2"), TypeIdentifier()>
Public Interface INetFwRule
    ''' <summary>
    ''' Each DispId must match the dispatch number the firewall object gives that member.
    ''' </summary>
    <DispId(1)>
    Property Name As <MarshalAs(UnmanagedType.BStr)> String
    <DispId(3)>
    Property ApplicationName As <MarshalAs(UnmanagedType.BStr)> String
    <DispId(11)>
    Property Direction As NET_FW_RULE_DIRECTION_
    <DispId(13)>
    Property InterfaceTypes As <MarshalAs(UnmanagedType.BStr)> String
    <DispId(14)>
    Property Enabled As Boolean
    <DispId(18)>
    Property Action As NET_FW_ACTION_
End Interface

''' <summary>
''' Values as the firewall API defines them: 1 for inbound, 2 for outbound.
''' </summary>
Public Enum NET_FW_RULE_DIRECTION_
    NET_FW_RULE_DIR_IN = 1
    NET_FW_RULE_DIR_OUT = 2
End Enum

''' <summary>
''' 0 blocks matching traffic and 1 allows it.
''' </summary>
Public Enum NET_FW_ACTION_
    NET_FW_ACTION_BLOCK = 0
    NET_FW_ACTION_ALLOW = 1
End Enum
End Namespace
