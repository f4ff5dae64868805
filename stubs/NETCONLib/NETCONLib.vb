' Stand-in for Windows' NETCONLib (Internet Connection Sharing), which this machine lacks.
' It holds only the members frmMain calls. Its connections are this machine's network
' interfaces plus the hosted network's virtual adapter that Windows adds; sharing itself is
' not rebuilt: each connection's sharing type is kept in memory and every change is written
' as one line to standard output.
Public Enum tagSHARINGCONNECTIONTYPE
    ICSSHARINGTYPE_PUBLIC = 0
    ICSSHARINGTYPE_PRIVATE = 1
End Enum

Public Interface INetConnection
End Interface

Public Interface INetConnectionProps
    ReadOnly Property Name As String
    ReadOnly Property DeviceName As String
End Interface

Public Interface INetSharingConfiguration
    Sub EnableSharing(ByVal type As tagSHARINGCONNECTIONTYPE)
    Sub DisableSharing()
End Interface

Public Class NetSharingManager
    Private Shared sharing As New Dictionary(Of String, tagSHARINGCONNECTIONTYPE)

    Public ReadOnly Property SharingInstalled As Boolean
        Get
            ' Always true here; the real property reports whether Internet Connection Sharing is
            ' installed.
            Return True
        End Get
    End Property

    Public ReadOnly Property EnumEveryConnection As IEnumerable(Of INetConnection)
        Get
            Dim list As New List(Of INetConnection)
            For Each nic As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                list.Add(New Connection(nic.Name, nic.Description))
            Next
            ' Listed on every call, whereas Windows lists the virtual adapter only while that
            ' adapter exists.
            list.Add(New Connection("Local Area Connection* 2", "Microsoft Virtual WiFi Miniport Adapter"))
            Return list
        End Get
    End Property

    Public ReadOnly Property NetConnectionProps(ByVal conn As INetConnection) As INetConnectionProps
        Get
            Return DirectCast(conn, INetConnectionProps)
        End Get
    End Property

    Public ReadOnly Property INetSharingConfigurationForINetConnection(ByVal conn As INetConnection) As INetSharingConfiguration
        Get
            Return DirectCast(conn, INetSharingConfiguration)
        End Get
    End Property

    Private Class Connection
        Implements INetConnection, INetConnectionProps, INetSharingConfiguration

        Private ReadOnly connName, connDevice As String

        Public Sub New(ByVal name As String, ByVal device As String)
            connName = name
            connDevice = device
        End Sub

        Public ReadOnly Property Name As String Implements INetConnectionProps.Name
            Get
                Return connName
            End Get
        End Property

        Public ReadOnly Property DeviceName As String Implements INetConnectionProps.DeviceName
            Get
                Return connDevice
            End Get
        End Property

        Public Sub EnableSharing(ByVal type As tagSHARINGCONNECTIONTYPE) Implements INetSharingConfiguration.EnableSharing
            sharing(connName) = type
            Console.WriteLine("Sharing enabled on " & connName & " as " & type.ToString())
        End Sub

        Public Sub DisableSharing() Implements INetSharingConfiguration.DisableSharing
            If sharing.Remove(connName) Then
                Console.WriteLine("Sharing disabled on " & connName)
            End If
        End Sub
    End Class
End Class
