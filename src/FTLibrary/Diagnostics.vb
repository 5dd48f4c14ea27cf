Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Security.Principal

Namespace FTLibrary

    ''' <summary>
    ''' Facts about this computer and user, read when asked, for the mail body.
    ''' </summary>
    <Serializable>
    Public Class Diagnostics

        Public ReadOnly Property ApplicationDirectory As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory
            End Get
        End Property

        Public ReadOnly Property DataDirectory As String
            Get
                Return Settings.DataDirectory
            End Get
        End Property

        Public ReadOnly Property OSName As String
            Get
                Return Environment.OSVersion.Platform.ToString()
            End Get
        End Property

        Public ReadOnly Property OSVersion As String
            Get
                Return Environment.OSVersion.Version.ToString()
            End Get
        End Property

        Public ReadOnly Property UserName As String
            Get
                Return Environment.UserName
            End Get
        End Property

        Public ReadOnly Property IsAdministrator As Boolean
            Get
                Try
                    ' If the current identity or role lookup throws, the user is reported as not
                    ' an administrator, so the mail body can still be built.
                    Return New WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator)
                Catch ex As Exception
                    Return False
                End Try
            End Get
        End Property

        Public ReadOnly Property RegionCode As String
            Get
                Try
                    ' Gives the current region's name, for example "AU". Any failure is reported
                    ' as an empty string.
                    Return Globalization.RegionInfo.CurrentRegion.Name
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property

        ''' <summary>
        ''' The first IPv4 address of a working network card, read from the local configuration.
        ''' </summary>
        Public ReadOnly Property IPAddress As String
            Get
                Try
                    ' Takes the first card, in the order GetAllNetworkInterfaces returns them,
                    ' that is up and is not loopback.
                    For Each card As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                        If card.OperationalStatus = OperationalStatus.Up AndAlso card.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                            For Each address As UnicastIPAddressInformation In card.GetIPProperties().UnicastAddresses
                                ' Only IPv4 addresses count, so a card with only IPv6 addresses is
                                ' skipped and the search moves to the next card.
                                If address.Address.AddressFamily = AddressFamily.InterNetwork Then Return address.Address.ToString()
                            Next
                        End If
                    Next
                Catch ex As Exception
                End Try
                ' Used when no card qualifies or when enumeration throws, since the empty Catch
                ' falls through to here. The result is therefore never empty.
                Return "127.0.0.1"
            End Get
        End Property

    End Class

End Namespace
