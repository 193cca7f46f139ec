' More indexed option properties for the same partial class, each tied to one setting key through
' _Registry. A getter given a control name records it against the key in ControlHash, then reads
' the setting with a default and converts the result. Most results convert to Boolean or String,
' and the fund, fee and restriction IDs go to Long through CLng. Each setter saves the value with
' the current site, station and user IDs. Boolean setters and most string setters pass
' Value.ToString, while the Long setters and the facility identifier pass Value unconverted.
Imports clDatabase
Imports libSecurity
Imports System.Security.Cryptography
Imports System.DirectoryServices
Imports Xceed.FileSystem
Imports Xceed.Zip
Imports Xceed.Ftp
Imports System.IO.Compression
Imports System.ServiceModel
Imports System.Runtime.InteropServices
Imports System.Web.Services

Partial Public Class UserOptions


    Public Property ILEADSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlName must not be Nothing, because calling Length on it throws
            ' NullReferenceException. Passing an empty string skips registration, so a plain read
            ' never touches ControlHash.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ILEADSInterfaceEnabled")
            ' A read passes only the database, not the site, station or user that a save records
            ' alongside the value.
            Return _Registry.GetSettingDB("ILEADSInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            ' Site, Station and CurrentUser on the global settings must all exist before this
            ' save, since their IDs are read here. Otherwise the setter throws
            ' NullReferenceException before anything is written.
            _Registry.SaveSettingDB("ILEADSInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch is off until it is saved. The "True" or "False" text the setter writes converts
    ''' back to the same Boolean on return.
    ''' </summary>
    Public Property RenovoInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RenovoInterfaceEnabled")
            Return _Registry.GetSettingDB("RenovoInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("RenovoInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch, the endpoint and the photo address further down are separate keys. Enabling it
    ''' does not require either address to be stored, because no property here reads another.
    ''' </summary>
    Public Property WeltarexInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WeltarexInterfaceEnabled")
            Return _Registry.GetSettingDB("WeltarexInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("WeltarexInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch is off by default and is stored apart from every other interface switch in this
    ''' file.
    ''' </summary>
    Public Property CISInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CISInterfaceEnabled")
            Return _Registry.GetSettingDB("CISInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("CISInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This switch and the next one use different keys, so both can be on at once, and nothing here
    ''' makes them exclusive.
    ''' </summary>
    Public Property ParagonInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ParagonInterfaceEnabled")
            Return _Registry.GetSettingDB("ParagonInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("ParagonInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property Paragon2InterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Paragon2InterfaceEnabled")
            Return _Registry.GetSettingDB("Paragon2InterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("Paragon2InterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The switch and the facility identifier below are saved separately, so the identifier can
    ''' still be "" while the interface is on.
    ''' </summary>
    Public Property PTSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PTSInterfaceEnabled")
            Return _Registry.GetSettingDB("PTSInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("PTSInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PTSFacilityIdentifier(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PTSFacilityIdentifier")
            ' An empty string comes back for this identifier, and for the endpoint and photo
            ' addresses, when no value has been saved. A caller cannot tell an unsaved value from
            ' one deliberately saved as "".
            Return _Registry.GetSettingDB("PTSFacilityIdentifier", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(Value As String)
            ' Value goes to SaveSettingDB without ToString, so Nothing is handed on rather than
            ' throwing here as it would in the endpoint and address setters.
            _Registry.SaveSettingDB("PTSFacilityIdentifier", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property FenbedexInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            ' The Add runs before the read. If the value fails to convert on return, this control
            ' is already in ControlHash, and a second read with the same name fails at the Add.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FenbedexInterfaceEnabled")
			Return _Registry.GetSettingDB("FenbedexInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("FenbedexInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This is another independent switch, and it reads False while nothing is stored.
	''' </summary>
	Public Property ElreNixInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ElreNixInterfaceEnabled")
			Return _Registry.GetSettingDB("ElreNixInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("ElreNixInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	Public Property TrinityCreditImportEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TrinityCreditImportEnabled")
			' Unlike every other switch here, this one passes "True" rather than "False" to
			' GetSettingDB, so copying a neighbouring getter over it would change its result.
			Return _Registry.GetSettingDB("TrinityCreditImportEnabled", "True", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			' Saving False stores text that takes precedence over the "True" default. Turning this
			' import off therefore persists, even though the unset state is on.
			_Registry.SaveSettingDB("TrinityCreditImportEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This switch is off by default and is saved with the current site, station and user IDs.
	''' </summary>
	Public Property PoliceCentralInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PoliceCentralInterfaceEnabled")
			Return _Registry.GetSettingDB("PoliceCentralInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("PoliceCentralInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' The RMS switch and the two options below it are three separate keys. Switching the interface
	''' off leaves both options as they were.
	''' </summary>
	Public Property VisionairRMSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VisionairRMSInterfaceEnabled")
			Return _Registry.GetSettingDB("VisionairRMSInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("VisionairRMSInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	Public Property VisionAirRMSRemoveJuvenileIndicator(Optional ByVal ControlName As String = "") As Boolean
		Get
            ' The key keeps the mixed spelling "VisionAir", while the interface switch uses
            ' "Visionair". Both literals must stay exactly as written, or reads and saves will go
            ' to a different setting.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VisionAirRMSRemoveJuvenileIndicator")
			Return _Registry.GetSettingDB("VisionAirRMSRemoveJuvenileIndicator", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("VisionAirRMSRemoveJuvenileIndicator", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This option reads False until it is saved, whether or not the RMS switch above is on.
	''' </summary>
	Public Property VisionAirRMSStripAandJCAFromID(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VisionAirRMSStripAandJCAFromID")
			Return _Registry.GetSettingDB("VisionAirRMSStripAandJCAFromID", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("VisionAirRMSStripAandJCAFromID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This switch is separate from the RMS interface above, so both can be enabled together.
	''' </summary>
	Public Property VisionairXMLInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VisionairXMLInterfaceEnabled")
			Return _Registry.GetSettingDB("VisionairXMLInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("VisionairXMLInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This switch and the four settings below it are all stored independently. Turning it off does
	''' not clear the saved IDs or the fee.
	''' </summary>
	Public Property BluHorseInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseInterfaceEnabled")
			Return _Registry.GetSettingDB("BluHorseInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("BluHorseInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This option is off until saved as True, and it is read with the same default and flags as
	''' the other switches.
	''' </summary>
	Public Property BluHorseSwitchIDs(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseSwitchIDs")
			Return _Registry.GetSettingDB("BluHorseSwitchIDs", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("BluHorseSwitchIDs", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	Public Property BluHorseProcessingFeeFundID(Optional ByVal ControlName As String = "") As Long
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseProcessingFeeFundID")
			' CLng throws InvalidCastException for stored text that is not numeric and
			' OverflowException for values outside the Long range. It rounds fractions to the
			' nearest even whole number, so "2.5" gives 2 and "3.5" gives 4.
			Return CLng(_Registry.GetSettingDB("BluHorseProcessingFeeFundID", 0, Globals.GlobalSettings.Database, True, False))
		End Get
		Set(Value As Long)
			' The Long is passed as it is rather than through ToString, unlike the Boolean and
			' string setters. Whatever text SaveSettingDB produces from it is what CLng parses on
			' the next read.
			_Registry.SaveSettingDB("BluHorseProcessingFeeFundID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This fee is stored and read with the same Long conversion as the fund ID above, under its
	''' own key.
	''' </summary>
	Public Property BluHorseProcessingFeeAmount(Optional ByVal ControlName As String = "") As Long
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseProcessingFeeAmount")
			' A stored fee with a fraction reads back rounded by CLng, so "12.50" returns 12 and
			' "12.51" returns 13.
			Return CLng(_Registry.GetSettingDB("BluHorseProcessingFeeAmount", 0, Globals.GlobalSettings.Database, True, False))
		End Get
		Set(Value As Long)
			_Registry.SaveSettingDB("BluHorseProcessingFeeAmount", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' The default passed is the number 0, so an unset key reads as 0. A restriction ID saved as 0
	''' reads back the same way, and a caller cannot tell the two apart.
	''' </summary>
	Public Property BluHorseDailyBillingRestrictionID(Optional ByVal ControlName As String = "") As Long
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseDailyBillingRestrictionID")
			Return CLng(_Registry.GetSettingDB("BluHorseDailyBillingRestrictionID", 0, Globals.GlobalSettings.Database, True, False))
		End Get
		Set(Value As Long)
			_Registry.SaveSettingDB("BluHorseDailyBillingRestrictionID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This ID is read and saved like the daily restriction ID, under its own key. A value of 17
	''' saved here reads back as 17 through CLng.
	''' </summary>
	Public Property BluHorseWeekenderRestrictionID(Optional ByVal ControlName As String = "") As Long
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseWeekenderRestrictionID")
			Return CLng(_Registry.GetSettingDB("BluHorseWeekenderRestrictionID", 0, Globals.GlobalSettings.Database, True, False))
		End Get
		Set(Value As Long)
			_Registry.SaveSettingDB("BluHorseWeekenderRestrictionID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This switch is off by default and is independent of every other key in this file.
	''' </summary>
	Public Property LEMSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LEMSInterfaceEnabled")
			Return _Registry.GetSettingDB("LEMSInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("LEMSInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This switch and the booking-ID choice below are stored apart. With the switch off, the
	''' choice still reads whatever was last saved.
	''' </summary>
	Public Property DSIEvolutionDirectInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIEvolutionDirectInterfaceEnabled")
			Return _Registry.GetSettingDB("DSIEvolutionDirectInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(Value As Boolean)
			_Registry.SaveSettingDB("DSIEvolutionDirectInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	Public Property DSIEvolutionUseBookingIDPrimary(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DSIEvolutionUseBookingIDPrimary")
			Return _Registry.GetSettingDB("DSIEvolutionUseBookingIDPrimary", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(value As Boolean)
			_Registry.SaveSettingDB("DSIEvolutionUseBookingIDPrimary", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

	''' <summary>
	''' This bonding flag is off until it is saved as True, and it is kept apart from the interface
	''' switches.
	''' </summary>
	Public Property OSSIDirectBondingEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OSSIDirectBondingEnabled")
			Return _Registry.GetSettingDB("OSSIDirectBondingEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(value As Boolean)
			_Registry.SaveSettingDB("OSSIDirectBondingEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property


	''' <summary>
	''' This switch and the photo address at the end of the file are separate keys. The address
	''' returns its built-in default even while the switch is off.
	''' </summary>
	Public Property LanrerelInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LanrerelInterfaceEnabled")
			Return _Registry.GetSettingDB("LanrerelInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("LanrerelInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set

	End Property

	''' <summary>
	''' This switch is off by default and is read with the same flags as its neighbours.
	''' </summary>
	Public Property EmergitechInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EmergitechInterfaceEnabled")
			Return _Registry.GetSettingDB("EmergitechInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(ByVal Value As Boolean)
			_Registry.SaveSettingDB("EmergitechInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set

	End Property

	Public Property WeltarexInterfaceEndpoint(Optional ByVal ControlName As String = "") As String
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WeltarexInterfaceEndpoint")
			' With nothing saved, this returns "". A caller that builds a request from the
			' endpoint must check for empty text itself, because nothing here does.
			Return _Registry.GetSettingDB("WeltarexInterfaceEndpoint", "", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(ByVal Value As String)
			' Value.ToString throws NullReferenceException when Value is Nothing, so an endpoint
			' is cleared by saving "" rather than Nothing.
			_Registry.SaveSettingDB("WeltarexInterfaceEndpoint", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set

	End Property

	''' <summary>
	''' The photo address is stored as free text under its own key, apart from the endpoint above.
	''' </summary>
	Public Property WeltarexPhotoAddress(Optional ByVal ControlName As String = "") As String
		Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WeltarexPhotoAddress")
			Return _Registry.GetSettingDB("WeltarexPhotoAddress", "", Globals.GlobalSettings.Database, True, False)
		End Get
		Set(ByVal Value As String)
			' As with the endpoint, saving Nothing throws before anything is written; use "" to
			' clear the address.
			_Registry.SaveSettingDB("WeltarexPhotoAddress", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
		End Set

	End Property

    ''' <summary>
    ''' The setter reaches the site, station, user and database through GlobalSettings without the
    ''' Globals qualifier, while this getter uses the qualified form. Editing one side means keeping
    ''' that difference in mind.
    ''' </summary>
    Public Property LanrerelPhotoAddress(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LanrerelPhotoAddress")
            ' The value returned when the key has not been saved is the text passed here, so
            ' editing it changes what every site without a stored address sees.
            Return _Registry.GetSettingDB("LanrerelPhotoAddress", "https://mugshots.example/Mugshot_view.aspx?SSN=", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            ' value.ToString() throws NullReferenceException if value is Nothing. The same happens
            ' in the JailManagement2kFacilityID setter.
            _Registry.SaveSettingDB("LanrerelPhotoAddress", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
End Class
