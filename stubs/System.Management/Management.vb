' Stand-in for System.Management (WMI), which Mono does not implement: answers the
' Win32_NetworkAdapterConfiguration query of frmregister and frmMain from the machine's real
' network interfaces (System.Net.NetworkInformation).
Imports System.Collections
Imports System.Collections.Generic
Imports System.Linq
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text.RegularExpressions

Namespace System.Management

    ''' <summary>One WMI object: its properties by name (names compare case-insensitively, as in WMI).</summary>
    Public Class ManagementBaseObject

        Friend ReadOnly Values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public Property Item(ByVal propertyName As String) As Object
            Get
                If Not Values.ContainsKey(propertyName) Then
                    Throw New ManagementException("Not found: " & propertyName)
                End If
                Return Values(propertyName)
            End Get
            Set(ByVal value As Object)
                Values(propertyName) = value
            End Set
        End Property

    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Public Sub New()
        End Sub

    End Class

    Public Class ManagementClass
        Inherits ManagementObject

        Public Sub New()
        End Sub

    End Class

    Public Class ManagementException
        Inherits SystemException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

    End Class

    ''' <summary>The objects a query returned, in enumeration order.</summary>
    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly _items As List(Of ManagementObject)

        Friend Sub New(ByVal items As List(Of ManagementObject))
            _items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function

    End Class

    ''' <summary>
    ''' Runs a WQL query "SELECT * FROM class [WHERE cond AND cond ...]", where a condition is
    ''' "prop IS NULL", "prop IS NOT NULL" or "prop = value". Only Win32_NetworkAdapterConfiguration
    ''' is known.
    ''' </summary>
    Public Class ManagementObjectSearcher

        Private ReadOnly _query As String

        Public Sub New(ByVal queryString As String)
            _query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            ' Only "SELECT *" is accepted. A WQL list of property names, or OR, LIKE or <> in the
            ' WHERE clause, ends in ManagementException here, although WMI accepts them.
            Dim m = Regex.Match(_query, "^\s*SELECT\s+\*\s+FROM\s+(\w+)(?:\s+WHERE\s+(.+?))?\s*$",
                                RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Throw New ManagementException("Invalid query: " & _query)
            Dim className = m.Groups(1).Value
            Dim all As List(Of ManagementObject)
            If String.Equals(className, "Win32_NetworkAdapterConfiguration", StringComparison.OrdinalIgnoreCase) Then
                all = NetworkAdapterConfigurations()
            Else
                ' Any class other than Win32_NetworkAdapterConfiguration throws here, whereas WMI
                ' answers every class it defines, such as Win32_Processor.
                Throw New ManagementException("Invalid class: " & className)
            End If
            Dim result As New List(Of ManagementObject)
            Dim conditions As String() = New String() {}
            If m.Groups(2).Success Then
                conditions = Regex.Split(m.Groups(2).Value, "\s+AND\s+", RegexOptions.IgnoreCase)
            End If
            For Each mo In all
                If conditions.All(Function(c) Matches(mo, c)) Then result.Add(mo)
            Next
            Return New ManagementObjectCollection(result)
        End Function

        Private Shared Function Matches(ByVal mo As ManagementObject, ByVal condition As String) As Boolean
            Dim m = Regex.Match(condition, "^\s*(\w+)\s+IS\s+(NOT\s+)?NULL\s*$", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim value = Lookup(mo, m.Groups(1).Value)
                Return (value Is Nothing) <> m.Groups(2).Success
            End If
            m = Regex.Match(condition, "^\s*(\w+)\s*=\s*(?:'([^']*)'|""([^""]*)""|(\S+))\s*$", RegexOptions.IgnoreCase)
            If m.Success Then
                Dim value = Lookup(mo, m.Groups(1).Value)
                If value Is Nothing Then Return False
                Dim wanted As String
                If m.Groups(2).Success Then
                    wanted = m.Groups(2).Value
                ElseIf m.Groups(3).Success Then
                    wanted = m.Groups(3).Value
                Else
                    wanted = m.Groups(4).Value
                End If
                Return String.Equals(Convert.ToString(value, Globalization.CultureInfo.InvariantCulture), wanted,
                                     StringComparison.OrdinalIgnoreCase)
            End If
            Throw New ManagementException("Invalid query: " & condition)
        End Function

        Private Shared Function Lookup(ByVal mo As ManagementObject, ByVal name As String) As Object
            ' Only the five properties set in NetworkAdapterConfigurations exist, so a condition
            ' on any other Win32_NetworkAdapterConfiguration property, such as DHCPEnabled, throws
            ' here. WMI defines many more properties for this class.
            If Not mo.Values.ContainsKey(name) Then Throw New ManagementException("Invalid query: " & name)
            Return mo.Values(name)
        End Function

        ''' <summary>
        ''' One object per network interface of this machine: Index, Description,
        ''' MACAddress ("AA:BB:CC:DD:EE:FF", Nothing when the interface has no hardware address, as the
        ''' loopback), IPEnabled (up and holding an IP address) and IPAddress.
        ''' </summary>
        Private Shared Function NetworkAdapterConfigurations() As List(Of ManagementObject)
            Dim list As New List(Of ManagementObject)
            Dim index As Integer = 0
            For Each ni In NetworkInterface.GetAllNetworkInterfaces()
                Dim mo As New ManagementObject()
                Dim bytes As Byte() = Nothing
                Try
                    bytes = ni.GetPhysicalAddress().GetAddressBytes()
                Catch ex As Exception
                End Try
                Dim mac As String = Nothing
                If bytes IsNot Nothing AndAlso bytes.Length > 0 AndAlso bytes.Any(Function(b) b <> 0) Then
                    mac = String.Join(":", bytes.Select(Function(b) b.ToString("X2")))
                End If
                Dim addresses As New List(Of String)
                Try
                    For Each ua In ni.GetIPProperties().UnicastAddresses
                        If ua.Address.AddressFamily = AddressFamily.InterNetwork OrElse
                           ua.Address.AddressFamily = AddressFamily.InterNetworkV6 Then
                            addresses.Add(ua.Address.ToString())
                        End If
                    Next
                Catch ex As Exception
                End Try
                Dim up = ni.OperationalStatus = OperationalStatus.Up OrElse ni.OperationalStatus = OperationalStatus.Unknown
                Dim enabled = up AndAlso addresses.Count > 0
                ' Index counts interfaces 0, 1, 2 in the order .NET lists them. WMI reports
                ' Windows' own adapter index, which need not start at 0 or run without gaps.
                mo.Values("Index") = CUInt(index)
                mo.Values("Description") = ni.Description
                mo.Values("MACAddress") = mac
                mo.Values("IPEnabled") = enabled
                mo.Values("IPAddress") = If(enabled, addresses.ToArray(), Nothing)
                list.Add(mo)
                index += 1
            Next
            Return list
        End Function

    End Class

End Namespace
