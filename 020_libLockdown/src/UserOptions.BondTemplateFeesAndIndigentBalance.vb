' Exposes bond template, bond fee, jail code filter and indigent balance options as properties of
' UserOptions, each backed by one named setting that _Registry reads from and writes to
' GlobalSettings.Database. Every getter first pairs a non-empty ControlName with the setting's
' stored name in ControlHash, then reads the stored text with a built-in default and converts it
' to the property's type. Every setter writes the value back as text under the current site,
' station and user IDs, with ClientSetting set to True. The bond template path setter can also
' push the template file into SharedDocument before it saves. The indigent balance and day setters
' reject negative numbers before anything is written.
Imports System.ComponentModel

Partial Public Class UserOptions

#Region "Report Options"
#End Region

#Region "Bond Template"
  ''' <summary>Gets the priority to which BondTemplatePath was last set.</summary>
  Public Function BondTemplatePriority() As clDatabase.Registry.Priority
    ' Queries the priority under the same "BondTemplatePath" name that the property below reads
    ' and writes. The setter calls this before its own save, so the three uses of that name must
    ' stay identical or the priority will come from a different setting.
    Return _Registry.GetSettingPriorityDB("BondTemplatePath", GlobalSettings.Database)
  End Function

  ''' <summary>Gets/sets the path to the user's bond template.</summary>
  Public Property BondTemplatePath(Optional ByVal ControlName As String = "") As String
    Get
      ' ControlName is optional. With the default empty string nothing is recorded, so callers
      ' that only want the value can leave it out. A Nothing ControlName would fail on .Length, so
      ' callers that pass one must pass a real string.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondTemplatePath")

      ' Returns an empty string when no path has been stored. The stored text is returned as it
      ' is, without checking that the file still exists at that path.
      Return _Registry.GetSettingDB("BondTemplatePath", "", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)

      ' The shared-document update runs only when all three conditions hold: the path is not
      ' blank, a file exists there, and the station does not allow shared folders. Otherwise only
      ' the path text is saved below. AndAlso stops at the first false test, so IO.File.Exists is
      ' never reached with a Nothing or blank value.
      If (Not String.IsNullOrWhiteSpace(Value)) AndAlso IO.File.Exists(Value) AndAlso (Not (GlobalSettings.StationConfig.AllowSharedFolders)) Then
        ' Read the priority before the save below runs, so it reflects the priority the path had
        ' before this change. When none has been recorded (Priority.NoneAssigned), the shared document is
        ' updated with priority 500 instead.
        Dim PreviousPriority As clDatabase.Registry.Priority = BondTemplatePriority()
        ' Runs before SaveSettingDB. If Update throws, the new path is never saved and the stored
        ' setting keeps its old value.
        SharedDocument.Update(Value, SharedDocument.GenericTemplateFileNames.BondTemplate, SharedDocument.FileTypes.GenericTemplate, If(PreviousPriority = clDatabase.Registry.Priority.NoneAssigned, CType(500, clDatabase.Registry.Priority), PreviousPriority)) 'Update the SharedDocument by reading from Value
      End If

      ' Runs whether or not the shared document was updated, so blank paths and paths to missing
      ' files are still stored. Value must not be Nothing here, because Value.ToString is called
      ' on it.
      _Registry.SaveSettingDB( _
          SettingName:="BondTemplatePath", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Should the confine code be in list or out of list?</summary>
  Public Property XJailConfineCodeInList(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailConfineCodeInList")

      ' Defaults to "True" when unset. CBool parses the stored text, which the setter writes as
      ' "True" or "False". Numeric text also converts, with zero giving False, but any other text
      ' raises InvalidCastException.
      Return CBool(_Registry.GetSettingDB("XJailConfineCodeInList", "True", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Boolean.ToString writes "True" or "False", and the getter's CBool reads either one back
      ' unchanged.
      _Registry.SaveSettingDB( _
          SettingName:="XJailConfineCodeInList", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets the confine code list.</summary>
  Public Property XJailConfineCodeList(Optional ByVal ControlName As String = "") As String
    Get
      ' The key recorded in ControlHash is the same setting name the getter and setter use below,
      ' which keeps the control mapped to this list.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailConfineCodeList")

      ' Stored as one string, with an empty default. The codes are not split or validated here, so
      ' the getter returns whatever text the setter last saved.
      Return _Registry.GetSettingDB("XJailConfineCodeList", "", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      ' Any string is accepted, including an empty one. Value.ToString requires a non-Nothing
      ' value.
      _Registry.SaveSettingDB( _
          SettingName:="XJailConfineCodeList", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property


  ''' <summary>Should the agency code be in list or out of list?</summary>
  Public Property XJailAgencyCodeInList(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailAgencyCodeInList")

      ' Defaults to True, the same as the confine code flag. It is a separate setting from
      ' XJailAgencyCodeList below, so changing the list does not change this flag.
      Return CBool(_Registry.GetSettingDB("XJailAgencyCodeInList", "True", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="XJailAgencyCodeInList", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Should Confine Codes be left zero padded when saved</summary>
  Public Property XJailLeaveZeroPadding(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailLeaveZeroPadding")

      ' Also defaults to True, so the getter returns True until a False has been saved.
      Return CBool(_Registry.GetSettingDB("XJailLeaveZeroPadding", "True", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="XJailLeaveZeroPadding", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets the agency code list.</summary>
  Public Property XJailAgencyCodeList(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailAgencyCodeList")

      ' Empty by default, the same as the confine code list. It is stored as one unparsed string.
      Return _Registry.GetSettingDB("XJailAgencyCodeList", "", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB( _
          SettingName:="XJailAgencyCodeList", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Should a bond fee be added?</summary>
  Public Property BondFeeEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondFeeEnabled")

      ' Defaults to False. It is stored separately from the BondFee amount, so a nonzero amount
      ' leaves this flag unchanged.
      Return CBool(_Registry.GetSettingDB("BondFeeEnabled", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="BondFeeEnabled", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets the fee value.</summary>
  Public Property BondFee(Optional ByVal ControlName As String = "") As Int64
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondFee")

      ' CLng converts the stored text. Decimal text is rounded to the nearest whole number, with
      ' ties going to the even number, so "12.5" reads as 12 and "13.5" as 14. Text that is not
      ' numeric raises InvalidCastException.
      Return CLng(_Registry.GetSettingDB("BondFee", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Int64)
      ' CStr writes the Int64 as plain digits, with a leading minus sign for negatives. No range
      ' check is applied, so a negative fee is stored as given.
      _Registry.SaveSettingDB( _
          SettingName:="BondFee", SettingValue:=CStr(Value), _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property
  
  ''' <summary>Gets/sets whether a second bond fee should be added to the bond.</summary>
  Public Property SecondBondFeeEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SecondBondFeeEnabled")

      ' The second fee has its own flag, defaulting to False. Nothing here ties it to
      ' BondFeeEnabled, so the second fee can be on while the first is off.
      Return CBool(_Registry.GetSettingDB("SecondBondFeeEnabled", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="SecondBondFeeEnabled", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets the value of the second bond fee.</summary>
  Public Property SecondBondFee(Optional ByVal ControlName As String = "") As Int64
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SecondBondFee")

      ' Defaults to "0" and converts with CLng, in the same way as BondFee above.
      Return CLng(_Registry.GetSettingDB("SecondBondFee", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Int64)
      ' No range check, so any Int64 is stored as its digit string.
      _Registry.SaveSettingDB( _
          SettingName:="SecondBondFee", SettingValue:=CStr(Value), _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets the comment field for Bond Fee 1</summary>
  Public Property BondFee1Comment(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondFee1Comment")

      ' Defaults to the same text as BondFee2Comment, so two unset comments read identically.
      Return _Registry.GetSettingDB("BondFee1Comment", "Admission Kit Sale", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      ' Value.ToString requires a non-Nothing value. An empty string is stored as empty, and the
      ' getter then returns it rather than the default text.
      _Registry.SaveSettingDB( _
          SettingName:="BondFee1Comment", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets the comment field for Bond Fee 2</summary>
  Public Property BondFee2Comment(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondFee2Comment")

      ' Shares its default text with BondFee1Comment but is stored under its own name.
      Return _Registry.GetSettingDB("BondFee2Comment", "Admission Kit Sale", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB( _
          SettingName:="BondFee2Comment", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets if a 1st bond fee comment should be added to the bond (free text).</summary>
  Public Property BondFee1CommentEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondFee1CommentEnabled")

      ' Defaults to False. The flag is separate from the comment text, so the text keeps its
      ' stored or default value even while this flag is off.
      Return CBool(_Registry.GetSettingDB("BondFee1CommentEnabled", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="BondFee1CommentEnabled", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets if a 2nd bond fee comment should be added to the bond (free text).</summary>
  Public Property BondFee2CommentEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondFee2CommentEnabled")

      ' Defaults to False. It is independent of BondFee1CommentEnabled and of
      ' SecondBondFeeEnabled.
      Return CBool(_Registry.GetSettingDB("BondFee2CommentEnabled", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="BondFee2CommentEnabled", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets bond condition 1.</summary>
  Public Property BondCondition1(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondCondition1")

      ' The default sentence is returned only while nothing is stored. Saving an empty string
      ' replaces it with empty text.
      Return _Registry.GetSettingDB("BondCondition1", "Defendant shall not possess any dangerous weapons.", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      ' Passes Value directly instead of calling Value.ToString, as the other string setters do,
      ' so a Nothing value reaches SaveSettingDB unchanged.
      _Registry.SaveSettingDB( _
          SettingName:="BondCondition1", SettingValue:=Value, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets bond condition 2.</summary>
  Public Property BondCondition2(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondCondition2")

      ' Has its own default sentence, different from condition 1.
      Return _Registry.GetSettingDB("BondCondition2", "Defendant shall not consume alcoholic beverages or illegal drugs.", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB( _
          SettingName:="BondCondition2", SettingValue:=Value, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Gets/sets bond condition 3.</summary>
  Public Property BondCondition3(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondCondition3")

      ' Unlike conditions 1 and 2, this one has an empty default, so it reads as empty until
      ' something is saved.
      Return _Registry.GetSettingDB("BondCondition3", "", GlobalSettings.Database, True, False)
    End Get
    Set(ByVal Value As String)
      _Registry.SaveSettingDB( _
          SettingName:="BondCondition3", SettingValue:=Value, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' The value is stored under the shorter name "BondAgencyIDDef", which is also the key put in
  ''' ControlHash. Code that looks this setting up by name must use that key, not the property name.
  ''' </summary>
  Public Property BondAgencyIDDefault(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondAgencyIDDef")

      ' Defaults to 0. CInt rounds decimal text, with ties going to the even number, and raises
      ' InvalidCastException for text that is not numeric.
      Return CInt(_Registry.GetSettingDB("BondAgencyIDDef", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' No range check, so any Integer, including a negative one, is saved as its digit string.
      _Registry.SaveSettingDB( _
          SettingName:="BondAgencyIDDef", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>
  ''' The value is stored under "BondClosePay" rather than the property name, and ControlHash
  ''' receives that same stored name.
  ''' </summary>
  Public Property BondClosedBeforePay(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondClosePay")

      ' Defaults to False when nothing has been stored.
      Return CBool(_Registry.GetSettingDB("BondClosePay", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="BondClosePay", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  ''' <summary>Should $0.00 bonds from nonresidents be allowed?</summary>
  Public Property ZeroDollarNonResidentBonds(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ZeroDollarNonResidentBonds")

      ' Defaults to False, so the getter returns False until True is saved.
      Return CBool(_Registry.GetSettingDB("ZeroDollarNonResidentBonds", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="ZeroDollarNonResidentBonds", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property
#End Region

#Region "Template settings"
  Public Property AlternateIndigentReport(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AlternateIndigentReport")

      ' Defaults to False. It is stored independently of the alternate balance values below, so
      ' setting those does not change this flag.
      Return CBool(_Registry.GetSettingDB("AlternateIndigentReport", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB( _
          SettingName:="AlternateIndigentReport", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set

  End Property
  ''' <summary>
  ''' The indigent balance and day properties below share the same pattern: a default of "0", a CInt
  ''' read, and a setter that refuses negative values.
  ''' </summary>
  Public Property IndigentMaxPeriodBalance(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IndigentMaxPeriodBalance")

      ' CInt converts the stored text. Decimal text is rounded, and text that is not numeric
      ' raises InvalidCastException.
      Return CInt(_Registry.GetSettingDB("IndigentMaxPeriodBalance", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' The check runs before the save, so a negative value throws ArgumentException and leaves
      ' the stored setting unchanged. For example, -1 throws, while 0 (the getter's default) and
      ' any positive value are saved.
      If Value < 0 Then Throw New ArgumentException("Indigent Period Balance cannot be negative.")
      _Registry.SaveSettingDB( _
          SettingName:="IndigentMaxPeriodBalance", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set

  End Property
  Public Property IndigentAltMaxPeriodBalance(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IndigentAltMaxPeriodBalance")

      Return CInt(_Registry.GetSettingDB("IndigentAltMaxPeriodBalance", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Same guard as the non-alternate period balance. The throw happens before SaveSettingDB, so
      ' nothing is written for a negative value.
      If Value < 0 Then Throw New ArgumentException("Indigent Alternate Period Balance cannot be negative.")
      _Registry.SaveSettingDB( _
          SettingName:="IndigentAltMaxPeriodBalance", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set

  End Property

  Public Property IndigentMaxBalanceDays(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IndigentMaxBalanceDays")

      ' Defaults to 0 days when no value is stored.
      Return CInt(_Registry.GetSettingDB("IndigentMaxBalanceDays", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' The message text here is identical to the IndigentBalance setter's message. The message
      ' alone therefore does not show which of the two properties rejected the value.
      If Value < 0 Then Throw New ArgumentException("Indigent Balance cannot be negative.")
      _Registry.SaveSettingDB( _
          SettingName:="IndigentMaxBalanceDays", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property
  Public Property IndigentAltMaxBalanceDays(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IndigentAltMaxBalanceDays")

      Return CInt(_Registry.GetSettingDB("IndigentAltMaxBalanceDays", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' A negative day count throws before the save. Zero is allowed.
      If Value < 0 Then Throw New ArgumentException("Indigent Alt Balance Days cannot be negative.")
      _Registry.SaveSettingDB( _
          SettingName:="IndigentAltMaxBalanceDays", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property
  Public Property IndigentBalance(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IndigentBalance")

      ' Defaults to 0. Values set through this property cannot be negative, because of the
      ' setter's guard.
      Return CInt(_Registry.GetSettingDB("IndigentBalance", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Rejects negatives before writing. Any value from 0 up to Integer.MaxValue is saved.
      If Value < 0 Then Throw New ArgumentException("Indigent Balance cannot be negative.")
      _Registry.SaveSettingDB( _
          SettingName:="IndigentBalance", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  Public Property AlternateIndigentBalance(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AlternateIndigentBalance")

      ' Defaults to 0, the same as IndigentBalance, but it is a separate stored setting.
      Return CInt(_Registry.GetSettingDB("AlternateIndigentBalance", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Same non-negative rule as IndigentBalance, applied before the save.
      If Value < 0 Then Throw New ArgumentException("Alternate Indigent Balance cannot be negative.")
      _Registry.SaveSettingDB( _
          SettingName:="AlternateIndigentBalance", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set

  End Property

  Public Property AltIndBalanceScheduledFundID(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AltIndBalanceScheduledFundID")

      ' Defaults to 0 when nothing is stored.
      Return CInt(_Registry.GetSettingDB("AltIndBalanceScheduledFundID", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Unlike the balance setters, this one has no negative check, so any Integer is saved.
      _Registry.SaveSettingDB( _
          SettingName:="AltIndBalanceScheduledFundID", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set

  End Property
  Public Property AltIndBalanceRestrictionID(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AltIndBalanceRestrictionID")

      ' Defaults to 0 and converts with CInt, like the other ID settings.
      Return CInt(_Registry.GetSettingDB("AltIndBalanceRestrictionID", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' No range check is made. Negative IDs are stored as given.
      _Registry.SaveSettingDB( _
          SettingName:="AltIndBalanceRestrictionID", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set

  End Property

  Public Property IndigentRestrictionID(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IndigentRestrictionID")

      ' Defaults to 0 when no restriction ID has been stored.
      Return CInt(_Registry.GetSettingDB("IndigentRestrictionID", "0", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Like the other ID setters, this saves any Integer without checking its range.
      _Registry.SaveSettingDB( _
          SettingName:="IndigentRestrictionID", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

  Public Property UseOnlyIndigentRestriction(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UseOnlyIndigentRestriction")

      ' Defaults to False. It is stored separately from IndigentRestrictionID, so the flag and the
      ' ID can be changed independently.
      Return CBool(_Registry.GetSettingDB("UseOnlyIndigentRestriction", "False", GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Boolean.ToString writes "True" or "False", which the getter's CBool reads back.
      _Registry.SaveSettingDB( _
          SettingName:="UseOnlyIndigentRestriction", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

#End Region
End Class
