Imports libLockdown
Imports libLockdown.Globals

Partial Public Class frmAdminOptions
    Inherits System.Windows.Forms.Form
    Implements IOptionsForm

#Region "----- LANDAVEL Options -----"

    ''' <summary>
    ''' Fills clbInterfaces with every supported jail-management interface, sorted. It checks and
    ''' scrolls to the configured one, hides all interface option panels, and records the loaded
    ''' setting.
    ''' </summary>
    Private Sub DisplayLANDAVELInterfaces()

        ' Every per-interface option panel starts hidden. This method never makes any of them
        ' visible again.
        pnlEagleOptions.Visible = False
        ' These assignments change only visibility. The controls inside each panel keep their
        ' values, so any options entered there are still present when a panel is shown again.
        pnlSmartOptions.Visible = False
        pnlWITSOptions.Visible = False

        ' These three panels are hidden the same way as the first group, whatever interface is
        ' currently configured.
        pnlPRITANIXOptions.Visible = False
        ' The six Visible assignments don't depend on each other or on the list, so their order
        ' among themselves doesn't matter.
        pnlPoliceCentral2.Visible = False
        ' Setting Visible to False on a panel that is already hidden has no effect, so calling the
        ' method again leaves the panels as they were. Only the list box contents change.
        pnlNewWorldMSD.Visible = False

        'SORT THE CHECKED LIST BOX ALPHABETICALLY
        Dim Interfaces As New ArrayList

        ' Each ClbItem pairs the text the list shows with the interface value. The comparison that
        ' decides the checkmark uses DataValue, not the text.
        Dim LANDAVELInterface As New ClbItem

        ' The first ClbItem is created where the variable is declared, so this entry only sets its
        ' fields, and every later entry starts with New ClbItem. An entry's position in this block
        ' doesn't decide its position on screen, because the Sort calls further down reorder
        ' everything.
        LANDAVELInterface.DisplayText = "SMART Software"
        ' The stored value is an enum member, not text. Changing only the label of an entry
        ' therefore keeps existing saved settings matching it, while changing the member changes
        ' which saved setting ticks it.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SMART
        ' Add appends at the end of the ArrayList, which grows its storage as needed. The number
        ' of entries has no fixed limit.
        Interfaces.Add(LANDAVELInterface)

        ' A new ClbItem is needed for each entry because the ArrayList stores the reference.
        ' Reusing one instance would make every list entry the same object, all showing the last
        ' text and value.
        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "WITS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.WITS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Cashless"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Cashless
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "New World"
        ' Related variants of this member appear further down as separate entries with their own
        ' members. The block doesn't group them, so any grouping on screen comes only from the
        ' sort.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.NewWorld
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Generic LANDAVEL 1"
        ' The numbered generic entries are defined far apart in this block. If ClbItem sorts by
        ' text, they end up next to each other, because their labels differ only in the final
        ' digit.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.GenericLANDAVEL1
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "SR WITS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SRWITS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "WTH"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.WTH
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "SunGard OSSI"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SunGardOSSI
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "SunGard OSSI 2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SunGard_OSSI2
        ' This member name contains an underscore that the label shows as a space. Most member
        ' names in this block have no underscore, so searching for the label's wording in member
        ' names won't find this one.
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Golden Eagle"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.GoldenEagle
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Wise"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Wise
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "NetData"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.NetData
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Southern Software"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SouthernSoftware
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Southern Software Alt."
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SouthernSoftwareAlt
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Southern Software Sync"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SouthernSoftwareSync
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "DataNet Booking"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.DatanetBooking
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Prinebex"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Prinebex
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Tiburon"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Tiburon
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Tiburon LANDAVEL Interface"
        ' This label keeps the Interface suffix of its member name, unlike several later entries
        ' whose labels drop it.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.TiburonLANDAVELInterface
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Comnetix"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Comnetix
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "ETS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.ETS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Synergistic Software"
        ' The Sync entry right after this one names a different enum member. A base entry followed
        ' by a Sync variant also appears with other members in this block, and each variant stores
        ' its own value.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SynergisticSoftware
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Synergistic Sync"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SynergisticSync
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "VisionAir Custom Report"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.VisionAirCustom
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "DSI"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.DSI
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Jail Management 2k"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.JailManagement2K
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "VisionAir"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.VisionAir
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Computer Arts"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.ComputerArts
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Cisco"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Cisco
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Criminal Information"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.CriminalInformation
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "KCDS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.KCDS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Abbey Group"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.AbbeyGroup
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "LCP"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.LCP
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Prevatek"
        ' The label and the enum member name are spelled differently here. Searching the code for
        ' the shown text won't find the member, so only DataValue ties this label to its setting.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Prevatech
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Bloodhound"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Bloodhound
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "SI3000"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SI3000
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "LCPJMS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.LCPJMS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "NetData 2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.NetData2
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "EDOC"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.EDOC
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Selridex"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Selridex
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "WV IMIS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.WVIMIS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "CJMS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.CJMS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Shieldware"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Shieldware
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "North Las Vegas"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.NorthLasVegas
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Ralvotec GCD"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.RalvotecGCD
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Jail Tracker"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.JailTracker
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "InterSLam"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.InterSLam
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Portage"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Portage
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "TextData"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.TextData
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "XJail"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.XJail
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Generic LANDAVEL 2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.GenericLANDAVEL2
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Spillman"
        ' Four related entries start here, and each names a different enum member. Picking the
        ' wrong one among labels that look alike stores a different setting.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Spillman
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Spillman WS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SpillmanWS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Spillman WS 4.6"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SpillmanWS46
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Spillman WS 6.2+"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SpillmanWS62Plus
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Dapro"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Dapro
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Dapro Sync"
        ' This Sync variant is labelled as its base entry plus a word, but it is stored as its own
        ' member. Ticking it doesn't imply the base entry.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.DaproSync
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "WellaTec Interface"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.WellaTecInterface
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Odyssey"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Odyssey
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "ILEADS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.ILEADS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Weltarex"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Weltarex
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "CIS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.CIS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Police Central"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.PoliceCentral
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "VisionAir RMS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.VisionAirRMS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "OSSI w/ Billing"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.OSSIWithBilling
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "OSSI w/ Billing 2"
        ' The label ends in a plain number, while the member name carries a different suffix, so
        ' the label gives no hint of which member is stored. A saved setting equal to this member
        ' ticks the entry labelled with the number 2.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.OSSIWithBillingZalnoria
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Emergitech"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Emergitech
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "VisionAir XML"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.VisionAirXML
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "BluHorse"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.BluHorse
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "LEMS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.LEMS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "DSI Evolution Direct"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.DSIEvolutionDirect
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "OSSI Direct"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.OSSIDirect
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Lanrerel"
        ' The member name ends with Interface but the label drops that suffix. Several later
        ' entries follow the same pattern, while a few others keep the suffix in the label.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.LanrerelInterface
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Renovo"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Renovo
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Dorvador"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Dorvador
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "SMART COP"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SmartCop
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Northpointe"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Northpointe
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "EIS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.EIS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Bratevio Direct"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.BratevioDirect
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Zuercher"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Zuercher
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "EZMar"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.EZMar
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "ICON"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.ICON
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "New World 2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.NewWorld2
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "ProPhoenix"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.ProPhoenix
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Syvetra"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Syvetra
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Visions"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Visions
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "GEO 1"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.GEO1
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Police Central 2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.PoliceCentral2
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "LANTEBEX"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.LANTEBEX
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "JalteLin"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.JalteLin
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "HDI"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.HDI
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        ' Unlike most entries, this label has no spaces between its words. A text-based sort
        ' places it by that unbroken spelling, not as separate words.
        LANDAVELInterface.DisplayText = "SouthEasternSoftware1"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SouthEasternSoftware1
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Smart Jail"
        ' The member name differs from the label in capitalisation and spacing. Only DataValue
        ' takes part in the check comparison, so that difference doesn't affect which entry gets
        ' ticked.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SmartJAIL
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Tiburon2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Tiburon2
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "IXVELIO"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.IXVELIO
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Paragon"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Paragon
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Digital Technologies"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.DigitalTechnologies
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Paragon 2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Paragon2
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Fenbedex Generic Interface"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.FenbedexGenericInterface
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        ' Here the label adds an Interface suffix that the member name lacks, the reverse of
        ' entries whose member ends in Interface but whose label doesn't.
        LANDAVELInterface.DisplayText = "PTS Interface"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.PTS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "GEO No Padding"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.GEONoPadding
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "New World MSD"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.NewWorldMSD
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "New World MD"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.NewWorldMD
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Jail Guardian"
        ' The member name carries an IO suffix that the label omits. The next entry does the same.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.JailGuardianIO
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "SunGard GA"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.SunGardGAIO
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Obvotro"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Obvotro
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Enterpol"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Enterpol
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "EForce WS"
        ' The label and the member name differ here in both wording and letter case.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.eForceWeb
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Pennington Zuercher"
        ' The first word of the label doesn't match the member name at all. Reading the list can't
        ' tie this entry to its member; only DataValue does.
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.EvtarixZuercher
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "RALSAVIA"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.RALSAVIAInterface
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "ARMMS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.ARMMSInterface
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "ASGDC"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.ASGDC
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Legacy"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Legacy
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Wings"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Wings
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "DRABEVO Bulk OMS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.DRABEVOBulkOMS
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Solnotra"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Solnotra
        Interfaces.Add(LANDAVELInterface)

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Sleuth"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Sleuth
        ' This is the last entry added before the first Sort. Every entry from the top of the
        ' block down to here is sorted together once.
        Interfaces.Add(LANDAVELInterface)

        ' ArrayList.Sort uses each element's own comparison, so ClbItem must implement IComparable
        ' or Sort throws InvalidOperationException. Alphabetical order therefore holds only if
        ' ClbItem compares by its display text.
        Interfaces.Sort()

        ' From here on, each entry is appended to a list that is already sorted. Right after Add
        ' it sits at the end, and the Sort that follows moves it into place.
        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Bee CCS"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.BeeCCS
        ' ArrayList.Add never checks for duplicates. Adding an entry whose label or value already
        ' exists would show it twice, and a duplicate value would be ticked twice.
        Interfaces.Add(LANDAVELInterface)

        ' Each later sort re-sorts the whole list. Only the sort after the last Add decides what
        ' the user sees.
        Interfaces.Sort()

        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "Tac10"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.Tac10
        Interfaces.Add(LANDAVELInterface)

        ' ArrayList.Sort is not stable, so items that compare equal may swap places between one
        ' sort and the next. Sorting after each single Add gives the same final order as one sort
        ' at the end only where no two items compare equal.
        Interfaces.Sort()

        ' This follows the same pattern as the entries just above: one item appended, then the
        ' whole list sorted again.
        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "JailTrackerV2"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.JailTrackerV2
        Interfaces.Add(LANDAVELInterface)

        ' Each of these full sorts runs over every item collected so far. The cost is paid once
        ' per late entry, not once in total.
        Interfaces.Sort()

        ' This is the last item before the final Sort. A new interface can go beside it, or
        ' anywhere earlier in the block, and still end up in sorted position.
        LANDAVELInterface = New ClbItem
        LANDAVELInterface.DisplayText = "TF Generic"
        LANDAVELInterface.DataValue = TFFileIOBase.Interfaces.TFGeneric
        Interfaces.Add(LANDAVELInterface)

        ' This sort fixes the final order of the list. Anything added after this line would appear
        ' out of order, so new entries belong before it.
        Interfaces.Sort()

        ' The list box is not cleared first. Calling this method again on the same form appends a
        ' second full copy of every interface, so it expects clbInterfaces to be empty.
        For Each LANDAVELInterface In Interfaces
            ' The check state is decided per item by comparing against the setting read with an
            ' empty argument. Every item whose DataValue equals that setting is checked, so two
            ' entries sharing one DataValue would both show as checked.
            If GlobalSettings.UserOptions.CurrentLANDAVELInterface("") = LANDAVELInterface.DataValue Then
                ' Adding with True checks the item immediately. CheckedIndices then lists it
                ' without any further call.
                clbInterfaces.Items.Add(LANDAVELInterface, True)
            Else
                ' Items that don't match are added unchecked, so the list starts with at most the
                ' configured interface ticked.
                clbInterfaces.Items.Add(LANDAVELInterface, False)
            End If
        Next

        ' This runs only when some item matched the current setting. If nothing matched, nothing
        ' is checked, nothing is selected and the list keeps its default scroll position.
        If clbInterfaces.CheckedIndices.Count > 0 Then
            ' Selecting the last item first scrolls the list to the bottom. Setting TopIndex then
            ' scrolls back up, so the checked item becomes the first visible row instead of just
            ' appearing somewhere in view. Selecting it afterwards does not scroll again, because
            ' it is already visible. Example: with 100 items and the match at index 10, selecting
            ' index 99 shows the end of the list, TopIndex = 10 puts row 10 at the top, and
            ' selecting 10 keeps that view. Near the end of the list, TopIndex cannot move the
            ' item all the way up, so it lands lower in the view.
            clbInterfaces.SelectedIndex = clbInterfaces.Items.Count - 1
            ' CheckedIndices lists indexes in ascending order, so element 0 is the checked item
            ' nearest the top of the sorted list. The Count check above guarantees element 0
            ' exists, so this read cannot go out of range.
            clbInterfaces.TopIndex = clbInterfaces.CheckedIndices(0)
            ' If several items share the current value and are all checked, only the first in
            ' sorted order is scrolled to and selected.
            clbInterfaces.SelectedIndex = clbInterfaces.CheckedIndices(0)
        End If

        ' This keeps the setting as it was when the list was filled, read with the list box's name
        ' as the argument. It must come after the list is built so it reflects the same setting
        ' the checkbox shows.
        _tempLoadObject = GlobalSettings.UserOptions.CurrentLANDAVELInterface(clbInterfaces.Name)

    End Sub

#End Region

End Class
