Imports System.IO

''' <summary>
''' Identificação do terminal (f_Terminal, chaves e logs). Os valores vêm desta máquina pelo que
''' funciona também fora do Windows: Environment, DriveInfo, rede do .NET e os arquivos de /proc,
''' /sys e /etc. Onde uma informação não tem fonte aqui, o membro devolve o que os chamadores já
''' aceitam ("" ou "-"), como dito em cada um.
''' </summary>
Public Module cWinInfo

    Public Function GetNomeComputador() As String
        Return Environment.MachineName
    End Function

    ''' <summary>
    ''' Nome do domínio ou grupo de trabalho da rede.
    ''' </summary>
    Public Function GetNomeRede() As String
        Return Environment.UserDomainName
    End Function

    ''' <summary>
    ''' Primeiro IPv4 de uma placa de rede ativa que não seja a de loopback.
    ''' </summary>
    Public Function GetEnderecoIP() As String
        For Each vPlaca As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            If vPlaca.OperationalStatus <> Net.NetworkInformation.OperationalStatus.Up Then Continue For
            If vPlaca.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Loopback Then Continue For
            For Each vEnd In vPlaca.GetIPProperties().UnicastAddresses
                If vEnd.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then Return vEnd.Address.ToString()
            Next
        Next
        Return "127.0.0.1"
    End Function

    Public Function GetWindowsVersion() As String
        Return Environment.OSVersion.VersionString
    End Function

    ''' <summary>
    ''' Identificador da instalação: MachineGuid do Windows (chave Cryptography) ou, fora dele, o
    ''' machine-id do sistema.
    ''' </summary>
    Public Function GetWindowsInstalCryptography() As String
        Dim vGuid As Object = Nothing
        Try
            vGuid = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Cryptography", "MachineGuid", Nothing)
        Catch ex As Exception
        End Try
        If Not IsNothing(vGuid) Then Return vGuid.ToString
        For Each vArquivo In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            If File.Exists(vArquivo) Then Return File.ReadAllText(vArquivo).Trim
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Chave do Windows. Fora do Windows não há chave de produto: devolve "" (os chamadores só
    ''' tiram traços dela e a juntam à chave do terminal).
    ''' </summary>
    Public Function GetWindowsKey() As String
        Return ""
    End Function

    ''' <summary>
    ''' Modelo do processador (model name de /proc/cpuinfo); "" quando não há essa informação.
    ''' </summary>
    Public Function GetCpuDescription() As String
        Return CpuInfo("model name")
    End Function

    ''' <summary>
    ''' Identificação do processador no formato do ProcessorId do Windows: registro EDX dos
    ''' recursos (flags de /proc/cpuinfo, bits 0 a 31) seguido da assinatura família/modelo/stepping.
    ''' </summary>
    Public Function GetCpuSerialNumber() As String
        Dim vBitsEDX() As String = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}
        Dim vFlags As New List(Of String)(CpuInfo("flags").Split(" "c))
        Dim vEDX As UInteger = 0
        For I As Integer = 0 To 31
            If vBitsEDX(I) <> "" AndAlso vFlags.Contains(vBitsEDX(I)) Then vEDX = vEDX Or (1UI << I)
        Next
        Dim vFamilia As Integer = Val(CpuInfo("cpu family"))
        Dim vModelo As Integer = Val(CpuInfo("model"))
        Dim vEAX As Integer = (Val(CpuInfo("stepping")) And &HF) Or ((vModelo And &HF) << 4) Or (Math.Min(vFamilia, 15) << 8) Or ((vModelo >> 4) << 16) Or (Math.Max(vFamilia - 15, 0) << 20)
        Return vEDX.ToString("X8") & vEAX.ToString("X8")
    End Function

    ''' <summary>
    ''' Número de série da placa-mãe (/sys/class/dmi). Sem leitura permitida ou sem essa
    ''' informação devolve "-", o mesmo que f_Terminal mostra quando falha.
    ''' </summary>
    Public Function GetPlacaMaeSerialNumber() As String
        Try
            Dim vSerie As String = File.ReadAllText("/sys/class/dmi/id/board_serial").Trim
            If vSerie <> "" Then Return vSerie
        Catch ex As Exception
        End Try
        Return "-"
    End Function

    ''' <summary>
    ''' Número de série (UUID) do volume. Uma unidade "C:" fora do Windows é a raiz "/": o
    ''' dispositivo dela vem de /proc/self/mountinfo e o UUID do registro do udev. Sem esse registro
    ''' (ex.: contêiner) devolve "".
    ''' </summary>
    Public Function GetDriveSerialNumber(ByVal varDrive As String) As String
        Try
            Dim vMontagem As String = Raiz_Drive(varDrive)
            For Each vLinha In File.ReadAllLines("/proc/self/mountinfo")
                Dim vCampos() As String = vLinha.Split(" "c)
                If vCampos.Length > 4 AndAlso vCampos(4) = vMontagem Then
                    Dim vUdev As String = "/run/udev/data/b" & vCampos(2)
                    If Not File.Exists(vUdev) Then Return ""
                    For Each vDado In File.ReadAllLines(vUdev)
                        If vDado.StartsWith("E:ID_FS_UUID=") Then Return vDado.Substring(13).ToUpper
                    Next
                End If
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Tamanho total da unidade, em bytes.
    ''' </summary>
    Public Function GetDriveSpace(ByVal varDrive As String) As String
        Try
            Return New DriveInfo(Raiz_Drive(varDrive)).TotalSize.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function Raiz_Drive(ByVal varDrive As String) As String
        If Path.DirectorySeparatorChar = "\"c Then Return varDrive
        Return "/"
    End Function

    Private Function CpuInfo(ByVal varCampo As String) As String
        Try
            For Each vLinha In File.ReadAllLines("/proc/cpuinfo")
                Dim vPos As Integer = vLinha.IndexOf(":"c)
                If vPos > 0 AndAlso vLinha.Substring(0, vPos).Trim = varCampo Then Return vLinha.Substring(vPos + 1).Trim
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

End Module
