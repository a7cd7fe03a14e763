' Stand-in for Starksoft.Net.Proxy's ProxyType, which no registry serves.
Namespace Starksoft.Net.Proxy
    Public Enum ProxyType
        Http
        Socks5
    End Enum
End Namespace
