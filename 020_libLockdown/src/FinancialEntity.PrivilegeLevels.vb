Partial Public Class FinancialEntity
    ''' <summary>
    ''' Values stored in Entities.PrivilegeLevel by the roster interfaces. Each interface uses its
    ''' own group of names, so numbers repeat between groups: a site runs one roster interface.
    ''' The New World MSD group starts at Resident = 5, the level the re-open path sets.
    ''' </summary>
    Public Enum PrivilegeLevels
        ' VisionAir RMS
        Min = 1
        Med = 2
        Max = 3
        ' VisionAir XML
        Minimum = 1
        Deputy = 2
        Inmate = 3
        ' Selvinix diet levels
        Standard = 1
        Diabetic = 2
        ' EIS JMS
        InmateManagement = 1
        ' New World MSD inmate types
        ContractSent = 1
        Sentenced = 2
        OtherCounty = 3
        AWOL = 4
        Resident = 5
        ContractUnsent = 6
        Unsent = 7
        SentencedFeeWaived = 8
        SentencedRNF = 9
        Detox = 10
        DOC = 11
        DOC_CTP = 12
        DOC_SENT = 13
        Trustee = 14
        Federal = 15
        FederalSentenced = 16
        Furlough = 17
        OtherCountyUnsent = 18
        StateParole = 19
        USProbHold = 20
        ElectronicMonitoring = 21
        SoberingCenter = 22
    End Enum
End Class
