Imports System.Web
Imports System.ComponentModel
Imports System.Management

''' <summary>
''' Reads processor, baseboard and OS identifiers through WMI, and builds or checks license codes as
''' a product of the decimal digits in an id string.
''' </summary>
Public Class License

    Public Function GetCPUId() As String
        'Attribuisco a serial la stringa restituita dalle mie funzioni.
        Dim serial As String = ""

        ' --- Carica l'Id del Processore ---

        Dim Processors As New ManagementClass("Win32_Processor")
        ' GetInstances returns every Win32_Processor instance, but only the first one is used.
        Dim Processor As ManagementObjectCollection = Processors.GetInstances
        ' The indexer is late-bound on Object; if no instance exists, ElementAtOrDefault gives
        ' Nothing and the lookup throws.
        serial = CType(Processor.Cast(Of Object).ElementAtOrDefault(0), Object)("ProcessorID").ToString


        'Restituisce l'ID del processore
        Return serial
    End Function

    Public Function GetMoboId() As String
        'Attribuisco a serial la stringa restituita dalle mie funzioni.
        Dim serial As String = ""

        ' --- Carica l'Id della Scheda Madre ---
        Dim BaseBoards As New ManagementClass("Win32_Baseboard")
        Dim BaseBoard As ManagementObjectCollection = BaseBoards.GetInstances

        ' Same pattern as GetCPUId: only the first baseboard's SerialNumber is used, and with no
        ' instance the lookup throws.
        serial = CType(BaseBoard.Cast(Of Object).ElementAtOrDefault(0), Object)("SerialNumber").ToString

        'Restituisce l'ID della Scheda Madre
        Return serial
    End Function

    Public Function GetOsSerial()
        'Attribuisco a serial la stringa restituita dalle mie funzioni.
        Dim serial As String

        Dim diskQuery As New ManagementObjectSearcher("Select * From Win32_OperatingSystem")
        Dim disks As ManagementObjectCollection = diskQuery.Get()
        Dim disk As ManagementObject
        serial = String.Empty
        ' With several OS instances the last serial wins; with none, the result stays
        ' String.Empty.
        For Each disk In disks

            serial = disk("SerialNumber")
        Next

        Return serial
    End Function

    Public Function IsValidOLD(ByVal VersionPremium As Short, ByVal VersionPremiumLicense As String)
        Dim UniqueId As String = "BFEBFBFF000206A7"
        Dim i As Short
        Dim tmp As String
        ' Starts at 1 so the digits can multiply into it.
        Dim UniqueIdLicense As Integer = 1
        For i = 0 To UniqueId.Length - 1
            tmp = UniqueId.Substring(i, 1)
            ' Letters are skipped, and zeros are skipped so they don't reduce the product to zero.
            If IsNumeric(tmp) = True Then
                If Not tmp = "0" Then
                    UniqueIdLicense = UniqueIdLicense * CInt(tmp)
                End If
            End If
        Next
        ' Unlike IsValid, a VersionPremium of 0 is not replaced, so the result is 0 and only "0"
        ' passes.
        UniqueIdLicense = UniqueIdLicense * VersionPremium * 1979
        Dim ValidSerial As Boolean = False
        ' Exact string comparison, so leading zeros or spaces in the license text fail.
        If VersionPremiumLicense = CStr(UniqueIdLicense) Then
            ValidSerial = True
        End If

        Return ValidSerial
    End Function

    Public Function IsValid(ByVal VersionPremium As Short, ByVal VersionPremiumLicense As String, ByVal UniqueId As String)
        Dim tmpVersionPremium As Short = VersionPremium

        If tmpVersionPremium = 0 Then
            tmpVersionPremium = 3 'set to FullEdition if versionpremium is not defined
        End If

        Dim tmp As String
        Dim tmpUniqueId As String = UniqueId
        Dim UniqueIdLicense As Integer = 1
        Dim i As Short
        ' Multiplies the nonzero decimal digits of the id; e.g. "A1B2C3" gives 1×2×3 = 6, and with
        ' VersionPremium 0 the result is 6×3×201401 = 3625218.
        For i = 0 To tmpUniqueId.Length - 1
            tmp = tmpUniqueId.Substring(i, 1)
            If IsNumeric(tmp) = True Then
                If Not tmp = "0" Then
                    UniqueIdLicense = UniqueIdLicense * CInt(tmp)
                End If
            End If
        Next
        ' The multiplications are overflow-checked Integer math; an id with ten 9s gives 9^10 =
        ' 3486784401, which is above Integer.MaxValue and throws OverflowException.
        UniqueIdLicense = UniqueIdLicense * tmpVersionPremium * 201401
        Dim ValidSerial As Boolean = False
        If VersionPremiumLicense = CStr(UniqueIdLicense) Then
            ValidSerial = True
        End If

        Return ValidSerial
    End Function

    ''' <summary>
    ''' Computes the same number that IsValidOLD compares, so for the same VersionPremium its result
    ''' passes IsValidOLD.
    ''' </summary>
    Public Function getLicenseOLD(ByVal VersionPremium As Short) As String
        Dim UniqueId As String = "BFEBFBFF000206A7"
        Dim i As Short
        Dim tmp As String
        Dim UniqueIdLicense As Integer = 1
        For i = 0 To UniqueId.Length - 1
            tmp = UniqueId.Substring(i, 1)
            If IsNumeric(tmp) = True Then
                If Not tmp = "0" Then
                    UniqueIdLicense = UniqueIdLicense * CInt(tmp)
                End If
            End If
        Next
        UniqueIdLicense = UniqueIdLicense * VersionPremium * 1979
        Dim ValidSerial As Boolean = False


        ' The Integer is converted to String on return.
        Return UniqueIdLicense
    End Function

    Public Function GetUniqueId() As String
        ' The unique id is the processor id alone.
        Return GetCPUId()
    End Function

End Class
