' Supplies two ICertificatePolicy classes that decide whether a server certificate is accepted,
' based on the integer problem code passed to CheckValidationResult. Neither class keeps state;
' each decision rests only on that code. Both classes return True only when the code is zero.
' CertificatePolicyAcceptValid casts the code to a Long enum of named problem codes and gives
' False for any code other than CertVALID.
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Despite its name, this policy accepts a certificate only when the reported problem code is zero.
''' </summary>
Public Class CertificatePolicyAcceptAll
    Implements System.Net.ICertificatePolicy
    Public Function CheckValidationResult(ByVal SrvPoint As System.Net.ServicePoint, _
    ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate, _
    ByVal Request As System.Net.WebRequest, _
    ByVal CertificateProblem As Integer) _
    As Boolean Implements System.Net.ICertificatePolicy.CheckValidationResult
        'return True if the certificate is acceptable, False otherwise
        Return CertificateProblem = 0
    End Function
End Class

Public Class CertificatePolicyAcceptValid
    Implements System.Net.ICertificatePolicy

    ''' <summary>
    ''' The hex literals are negative Integer values widened to Long, so a negative Integer code
    ''' cast to this enum keeps its value and still matches them.
    ''' </summary>
    Enum CertificateProblemEnum As Long

        CertVALID = &H0
        CertEXPIRED = &H800B0101
        CertVALIDITYPERIODNESTING = &H800B0102
        CertROLE = &H800B0103
        CertPATHLENCONST = &H800B0104
        CertCRITICAL = &H800B0105
        CertPURPOSE = &H800B0106
        CertISSUERCHAINING = &H800B0107
        CertMALFORMED = &H800B0108
        CertUNTRUSTEDROOT = &H800B0109
        CertCHAINING = &H800B010A
        CertREVOKED = &H800B010C
        CertUNTRUSTEDTESTROOT = &H800B010D
        CertREVOCATION_FAILURE = &H800B010E
        CertCN_NO_MATCH = &H800B010F
        CertWRONG_USAGE = &H800B0110
        CertUNTRUSTEDCA = &H800B0112

    End Enum
    Public Function CheckValidationResult(ByVal SrvPoint As System.Net.ServicePoint, _
    ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate, _
    ByVal Request As System.Net.WebRequest, _
    ByVal CertificateProblem As Integer) _
    As Boolean Implements System.Net.ICertificatePolicy.CheckValidationResult
        'validate the certificate against an arbitrary policy
        'return True if the certificate is acceptable, False otherwise
        Dim result As Boolean = False
        ' Listed problem codes set False explicitly. Codes with no case, such as CertROLE or
        ' CertUNTRUSTEDROOT, keep the initial False, so only CertVALID returns True.
        Select Case CType(CertificateProblem, CertificateProblemEnum)

            Case CertificateProblemEnum.CertEXPIRED
                result = False
            Case CertificateProblemEnum.CertPATHLENCONST
                result = False
            Case CertificateProblemEnum.CertCRITICAL
                result = False
            Case CertificateProblemEnum.CertPURPOSE
                result = False
            Case CertificateProblemEnum.CertISSUERCHAINING
                result = False
            Case CertificateProblemEnum.CertMALFORMED
                result = False
            Case CertificateProblemEnum.CertCHAINING
                result = False
            Case CertificateProblemEnum.CertREVOKED
                result = False
            Case CertificateProblemEnum.CertREVOCATION_FAILURE
                result = False
            Case CertificateProblemEnum.CertCN_NO_MATCH
                result = False
            Case CertificateProblemEnum.CertVALID
                result = True
        End Select

        Return result

    End Function
End Class
