' Exposes stored settings for the CCServiceEndpoint address, the remote booking kiosk service,
' housing and warehouse flags, payment plans and follow-up debt letters, each as a property bound
' to a fixed setting key. Each getter first records a non-empty ControlName against its key in
' ControlHash, then reads text through a registry object and converts it with CBool or CInt when
' the property is Boolean or Integer. Each setter passes the value as text to SaveSettingDB along
' with the current site, station and user IDs from Globals.GlobalSettings. The header and footer
' file setters first copy an existing local file into SharedDocument when the station does not
' allow shared folders, and only then save the path. That copy is filed at the level the key
' already holds, or at Registry.Priority.Station when none is assigned, and the Priority functions
' return that stored level for each file key.
Imports clDatabase

Partial Public Class UserOptions


    ''' <summary>
    ''' The getter returns the stored text with no conversion, so whatever text was saved comes back
    ''' unchanged. The setter, like the one on RemoteBookingKioskServiceURL, passes Value straight
    ''' to SaveSettingDB with no ToString call, so a Nothing value is handed on to the registry
    ''' rather than throwing in this setter.
    ''' </summary>
    Public Property CCServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            ' ControlName defaults to "", which skips registration. Passing Nothing explicitly
            ' throws here, because Length is read on a null reference. The same applies to every
            ' getter in this class.
            If ControlName.Length > 0 Then
                ' Binds the form control to this setting by storing the control name as the key
                ' and the setting name as the value. Every getter in this file follows this
                ' pattern, each with its own setting text, before it reads.
                ControlHash.Add(ControlName, "CCServiceEndpoint")
            End If
            ' Reads the key from Globals.GlobalSettings.Database through the _Registry field. The
            ' second argument is the address text, and the fourth and fifth arguments are True and
            ' False, the pair most getters here use.
            Return _Registry.GetSettingDB("CCServiceEndpoint",
                          "https://secure.payments.example/secureservice/ccservicelegacy.asmx",
                          Globals.GlobalSettings.Database,
                          True,
                          False)
        End Get
        Set(ByVal Value As String)
            ' The site, station and user IDs are read from Globals.GlobalSettings at the moment of
            ' the call, so the same setter passes different IDs on different stations or for
            ' different users. The trailing True, True, database, True, "" arguments match most
            ' setters in this file.
            _Registry.SaveSettingDB("CCServiceEndpoint",
                          Value, Globals.GlobalSettings.Site.SiteID,
                          Globals.GlobalSettings.Station.StationID,
                          Globals.GlobalSettings.CurrentUser.UserID,
                          True,
                          True,
                          Globals.GlobalSettings.Database,
                          True,
                          "")
        End Set
    End Property

    ''' <summary>
    ''' Getter and setter both use the same key text, so a value saved through this property reads
    ''' back unchanged through its getter.
    ''' </summary>
    Public Property RemoteBookingKioskServiceURL(Optional ByVal ControlName As String = "") As String
        Get
            ' An empty ControlName, which is the default, skips registration, and the read below
            ' runs either way.
            If ControlName.Length > 0 Then
                ' The value stored is the setting key "RemoteBookingKioskServiceEndPoint", not the
                ' property name RemoteBookingKioskServiceURL. Code that maps controls back to
                ' settings must look up the key.
                ControlHash.Add(ControlName, "RemoteBookingKioskServiceEndPoint")
            End If
            ' Passes True and False in the fourth and fifth positions, as CCServiceEndpoint does,
            ' and returns the raw stored text.
            Return _Registry.GetSettingDB("RemoteBookingKioskServiceEndPoint",
                        "https://deposits.payments.example/services/RemoteBookingKiosk.svc/wsdl",
                        Globals.GlobalSettings.Database,
                        True,
                        False)
        End Get
        Set(value As String)
            ' REMOTEBOOKINGKIOSK
            _Registry.SaveSettingDB("RemoteBookingKioskServiceEndPoint",
                  value, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other settings here, both the read and the save pass False where the others pass
    ''' True. That is the fourth GetSettingDB argument and the fourth and eighth SaveSettingDB
    ''' arguments. CStr on a Boolean gives "True" or "False", the same text ToString gives
    ''' elsewhere.
    ''' </summary>
    Public Property EnableRemoteBooking(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Registration happens before the read, so the control is still recorded if the CBool
            ' conversion below throws on a bad stored value.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableRemoteBooking")
            End If

            ' REMOTEBOOKINGKIOSK
            Return CBool(_Registry.GetSettingDB("EnableRemoteBooking", "False",
                        Globals.GlobalSettings.Database,
                        False,
                        False))
        End Get
        Set(value As Boolean)
            ' REMOTEBOOKINGKIOSK
            _Registry.SaveSettingDB("EnableRemoteBooking",
                  CStr(value), Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  False,
                  True,
                  Globals.GlobalSettings.Database,
                  False,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean flag kept as the text True or False, read with "False" as the second GetSettingDB
    ''' argument.
    ''' </summary>
    Public Property HousingGridWithPreordersOnly(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "HousingGridWithPreordersOnly")
            End If

            ' CBool accepts "True" or "False" in any letter case. It also accepts numeric text,
            ' where "0" is False and any other number is True. Any other text throws
            ' InvalidCastException. The setter writes Value.ToString, which always gives "True" or
            ' "False", so values saved here always read back.
            Return CBool(_Registry.GetSettingDB("HousingGridWithPreordersOnly", "False",
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Boolean)
            ' Boolean.ToString cannot throw, so unlike the String setters further down, this
            ' setter has no Nothing case to handle.
            _Registry.SaveSettingDB("HousingGridWithPreordersOnly",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' Same read and save shape as HousingGridWithPreordersOnly: CBool on read, ToString on save,
    ''' and True in the shared flag positions of both calls.
    ''' </summary>
    Public Property IsWarehouse(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IsWarehouse")
            End If

            Return CBool(_Registry.GetSettingDB("IsWarehouse", "False",
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("IsWarehouse",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean flag with the same CBool read and ToString save as IsWarehouse, under its own key.
    ''' </summary>
    Public Property PaymentPlansEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PaymentPlansEnabled")
            End If

            Return CBool(_Registry.GetSettingDB("PaymentPlansEnabled", "False",
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("PaymentPlansEnabled",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' Same Boolean shape as PaymentPlansEnabled, under a separate key, so the two flags are saved
    ''' and read independently.
    ''' </summary>
    Public Property PaymentPlansAdditionalInfoEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' The lower-case add calls the same Add member, because Visual Basic names ignore
                ' case.
                ControlHash.add(ControlName, "PaymentPlansAdditionalInfoEnabled")
            End If

            Return CBool(_Registry.GetSettingDB("PaymentPlansAdditionalInfoEnabled", "False",
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("PaymentPlansAdditionalInfoEnabled",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' This property reads and writes through Globals.GlobalSettings.Registry rather than
    ''' _Registry, so it does not depend on the instance field. Its read passes False as the fourth
    ''' GetSettingDB argument, but its save passes True in the matching SaveSettingDB positions.
    ''' </summary>
    Public Property PaymentPlanRTFAgreementForm(Optional ByVal Controlname As String = "") As Boolean
        Get
            ' Controlname differs from ControlName only in case, which Visual Basic ignores, so it
            ' works like the optional parameter in the other getters.
            If Controlname.Length > 0 Then
                ControlHash.Add(Controlname, "PaymentPlanRTFAgreementForm")
            End If
            ' CStr(False) gives the text "False", the same text the other Boolean getters pass
            ' literally, and CBool turns it back into False.
            Return CBool(Globals.GlobalSettings.Registry.GetSettingDB("PaymentPlanRTFAgreementForm", CStr(False),
                                       Globals.GlobalSettings.Database,
                                       False,
                                       False))
        End Get
        Set(value As Boolean)
            ' Saves through the same Globals.GlobalSettings.Registry object the getter reads from,
            ' so this getter and setter stay paired even though the rest of the file uses
            ' _Registry.
            Globals.GlobalSettings.Registry.SaveSettingDB("PaymentPlanRTFAgreementForm",
                           value.ToString, Globals.GlobalSettings.Site.SiteID,
                           Globals.GlobalSettings.Station.StationID,
                           Globals.GlobalSettings.CurrentUser.UserID,
                           True,
                           True,
                           Globals.GlobalSettings.Database,
                           True,
                           "")
        End Set
    End Property

    ''' <summary>
    ''' A free-text setting. The getter returns the stored text unchanged and passes "" as the
    ''' second argument.
    ''' </summary>
    Public Property PaymentPlanStateRevenueDept(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PaymentPlanStateRevenueDept")
            End If
            ' An unset value reads as "". The setter calls Value.ToString, which returns the
            ' string itself but throws on Nothing.
            Return _Registry.GetSettingDB("PaymentPlanStateRevenueDept", "",
                                       Globals.GlobalSettings.Database,
                                       True,
                                       False)
        End Get
        Set(Value As String)
            _Registry.SaveSettingDB("PaymentPlanStateRevenueDept",
                         Value.ToString, Globals.GlobalSettings.Site.SiteID,
                         Globals.GlobalSettings.Station.StationID,
                         Globals.GlobalSettings.CurrentUser.UserID,
                         True,
                         True,
                         Globals.GlobalSettings.Database,
                         True,
                         "")
        End Set
    End Property

    ''' <summary>
    ''' A whole-number setting kept as text. The setter writes Value.ToString, so 14 is saved as
    ''' "14", which CInt reads back as 14.
    ''' </summary>
    Public Property PaymentPlanPastDueDays(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PaymentPlanPastDueDays")
            End If
            ' CInt on a string parses it as a number and rounds halves to even, so "2.5" reads as
            ' 2 and "3.5" as 4. A non-numeric stored value throws InvalidCastException, and one
            ' outside the Integer range throws OverflowException. All the Integer settings below
            ' behave the same way.
            Return CInt(_Registry.GetSettingDB("PaymentPlanPastDueDays", "0",
                                       Globals.GlobalSettings.Database,
                                       True,
                                       False))
        End Get
        Set(Value As Integer)
            ' Integer.ToString cannot throw, so any Integer value is passed to the save, including
            ' 0 and negative numbers.
            _Registry.SaveSettingDB("PaymentPlanPastDueDays",
                         Value.ToString, Globals.GlobalSettings.Site.SiteID,
                         Globals.GlobalSettings.Station.StationID,
                         Globals.GlobalSettings.CurrentUser.UserID,
                         True,
                         True,
                         Globals.GlobalSettings.Database,
                         True,
                         "")
        End Set
    End Property

    ''' <summary>
    ''' Returns the level at which "PaymentPlanHeaderFile" is currently stored. The header setter
    ''' looks up this same level before saving, to choose where the shared copy goes.
    ''' </summary>
    Public Function PaymentPlanHeaderPriority() As Registry.Priority
        ' The lookup takes only the key and the database, with no site, station or user IDs. The
        ' PaymentPlanHeaderFile setter makes the same call inline rather than calling this
        ' function.
        Return Me._Registry.GetSettingPriorityDB("PaymentPlanHeaderFile",
                                    Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' Setting this with an existing local file also copies that file into SharedDocument as the
    ''' payment plan header template, then saves the path. The copy happens only when the station
    ''' does not use shared folders.
    ''' </summary>
    Public Property PaymentPlanHeaderFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PaymentPlanHeaderFile")
            End If
            ' Returns only the saved path text. Nothing here opens the file or checks that it
            ' still exists.
            Return _Registry.GetSettingDB("PaymentPlanHeaderFile", "",
                                       Globals.GlobalSettings.Database,
                                       True,
                                       False)
        End Get
        Set(value As String)
            ' The document copy is made only when all three conditions hold: the path is not
            ' blank, the file exists on this machine, and the station does not allow shared
            ' folders. File.Exists returns False rather than throwing for a malformed or
            ' unreadable path, so such a value just skips the copy. The path itself is saved below
            ' in every case.
            If Not String.IsNullOrWhiteSpace(value) AndAlso
               IO.File.Exists(value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                ' This is read before SaveSettingDB below, so the copy is filed at the level the
                ' setting held before this write. A setting with no stored level (Priority.NoneAssigned)
                ' is copied at DatabaseStation.
                Dim existingpriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("PaymentPlanHeaderFile", Globals.GlobalSettings.Database)
                ' Passes the source path, the PaymentPlanHeader template name, the GenericTemplate
                ' file type and a level. A stored level of NoneAssigned becomes
                ' Registry.Priority.Station, and any other stored level is passed as it is. If
                ' Update throws, the SaveSettingDB call below is never reached and the path is not
                ' saved.
                SharedDocument.Update(value,
                                    SharedDocument.GenericTemplateFileNames.PaymentPlanHeader,
                                    SharedDocument.FileTypes.GenericTemplate,
                                    If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            ' Runs whether or not the copy above was made. Value.ToString throws on Nothing, so
            ' clear the setting with "" rather than Nothing.
            _Registry.SaveSettingDB("PaymentPlanHeaderFile",
                         value.ToString, Globals.GlobalSettings.Site.SiteID,
                         Globals.GlobalSettings.Station.StationID,
                         Globals.GlobalSettings.CurrentUser.UserID,
                         True,
                         True,
                         Globals.GlobalSettings.Database,
                         True,
                         "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean switch read with CBool and saved with ToString, in the same shape as the payment
    ''' plan flags above.
    ''' </summary>
    Public Property DebtLetter2Enabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter2Enabled")
            End If
            Return CBool(_Registry.GetSettingDB("DebtLetter2Enabled", "False",
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("DebtLetter2Enabled",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' A day count whose second argument is CStr(30), the text "30", which CInt turns into 30.
    ''' </summary>
    Public Property DebtLetter2CutoffDays(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter2CutoffDays")
            End If
            ' An unset value reads as 30. DebtLetter3CutoffDays defaults to 45, so with both unset
            ' the two cutoffs differ by 15 days.
            Return CInt(_Registry.GetSettingDB("DebtLetter2CutoffDays", CStr(30),
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Integer)
            ' ToString writes the day count as plain digits, so 30 is saved as "30".
            _Registry.SaveSettingDB("DebtLetter2CutoffDays",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' The setter takes an Integer, so values saved through it are always whole numbers. Only text
    ''' written some other way can carry a fraction for CInt to round.
    ''' </summary>
    Public Property DebtLetter2BalanceMinimum(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter2BalanceMinimum")
            End If
            ' An unset value reads as 0. Whole numbers only; a stored "12.5" reads back as 12
            ' through the rounding in CInt.
            Return CInt(_Registry.GetSettingDB("DebtLetter2BalanceMinimum", CStr(0),
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("DebtLetter2BalanceMinimum",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' Same lookup as PaymentPlanHeaderPriority, but for the DebtLetter2HeaderFile key. The setter
    ''' below repeats this lookup inline rather than calling this function.
    ''' </summary>
    Public Function DebtLetter2HeaderPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetter2HeaderFile",
                            Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' Follows the same copy-then-save order as PaymentPlanHeaderFile, but files the copy under the
    ''' DebtLetter type with the DebtLetter2Header name.
    ''' </summary>
    Public Property DebtLetter2HeaderFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter2HeaderFile")
            End If
            ' Returns the saved path text. The copy the setter places in SharedDocument is not
            ' read here.
            Return _Registry.GetSettingDB("DebtLetter2HeaderFile", "",
                           Globals.GlobalSettings.Database,
                           True,
                           False)
        End Get
        Set(Value As String)
            ' AndAlso stops at the first False test. A blank path never reaches File.Exists, and
            ' AllowSharedFolders is read only once the file is found, so a path to a missing file
            ' skips the copy without reading the station config.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso
               IO.File.Exists(Value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                ' This read comes before the save below, so the level is the one the key held
                ' before this write.
                Dim existingpriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetter2HeaderFile", Globals.GlobalSettings.Database)
                ' Copies the file under the DebtLetter2Header name and the DebtLetter file type.
                ' NoneAssigned maps to Registry.Priority.Station, as in every file setter here.
                SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetter2Header, SharedDocument.FileTypes.DebtLetter,
                                       If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            ' Saves the path in every case, including when the copy was skipped. Value.ToString
            ' throws on Nothing, so a cleared value has to be passed as "".
            _Registry.SaveSettingDB("DebtLetter2HeaderFile",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' The level lookup for DebtLetter2FooterFile. The footer setter below calls this function for
    ''' its level, while the header setters repeat the lookup inline.
    ''' </summary>
    Public Function DebtLetter2FooterPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetter2FooterFile",
                            Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' The footer counterpart of DebtLetter2HeaderFile, filed in SharedDocument under the
    ''' DebtLetter2Footer name.
    ''' </summary>
    Public Property DebtLetter2FooterFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter2FooterFile")
            End If
            Return _Registry.GetSettingDB("DebtLetter2FooterFile", "",
                           Globals.GlobalSettings.Database,
                           True,
                           False)
        End Get
        Set(Value As String)
            ' Runs the same three tests as the header setter, in the same short-circuit order.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso
               IO.File.Exists(Value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                ' Same lookup as in the other file setters, done through
                ' DebtLetter2FooterPriority. The result is identical to calling
                ' GetSettingPriorityDB with "DebtLetter2FooterFile".
                Dim existingpriority As clDatabase.Registry.Priority = DebtLetter2FooterPriority()
                ' A stored level of NoneAssigned is replaced by Registry.Priority.Station, and any
                ' other level returned by DebtLetter2FooterPriority is kept.
                SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetter2Footer, SharedDocument.FileTypes.DebtLetter,
                                       If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            ' Runs after any copy. An exception from SharedDocument.Update above stops the setter
            ' before this save.
            _Registry.SaveSettingDB("DebtLetter2FooterFile",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' Same Boolean shape as DebtLetter2Enabled, under its own key.
    ''' </summary>
    Public Property DebtLetter3Enabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter3Enabled")
            End If
            Return CBool(_Registry.GetSettingDB("DebtLetter3Enabled", "False",
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Boolean)
            _Registry.SaveSettingDB("DebtLetter3Enabled",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' CInt reads a stored "45" as 45. A stored "45.5" rounds to 46, because halves round to the
    ''' even neighbour.
    ''' </summary>
    Public Property DebtLetter3CutoffDays(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter3CutoffDays")
            End If
            ' An unset value reads as 45, against 30 for DebtLetter2CutoffDays.
            Return CInt(_Registry.GetSettingDB("DebtLetter3CutoffDays", CStr(45),
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("DebtLetter3CutoffDays",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' An Integer amount with the same shape as DebtLetter2BalanceMinimum but its own key, so the
    ''' two minimums are saved and read independently.
    ''' </summary>
    Public Property DebtLetter3BalanceMinimum(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter3BalanceMinimum")
            End If
            ' An unset value reads as 0, the same as DebtLetter2BalanceMinimum.
            Return CInt(_Registry.GetSettingDB("DebtLetter3BalanceMinimum", CStr(0),
                            Globals.GlobalSettings.Database,
                            True,
                            False))
        End Get
        Set(Value As Integer)
            _Registry.SaveSettingDB("DebtLetter3BalanceMinimum",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' The level lookup for DebtLetter3HeaderFile, the same key that the setter below reads inline.
    ''' </summary>
    Public Function DebtLetter3HeaderPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetter3HeaderFile",
                            Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' The same copy-then-save setter as DebtLetter2HeaderFile, differing only in the key and the
    ''' shared file name.
    ''' </summary>
    Public Property DebtLetter3HeaderFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter3HeaderFile")
            End If
            Return _Registry.GetSettingDB("DebtLetter3HeaderFile", "",
                            Globals.GlobalSettings.Database,
                            True,
                            False)
        End Get
        Set(Value As String)
            ' When AllowSharedFolders is True, the copy is skipped even for an existing file, and
            ' only the path is saved.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso
               IO.File.Exists(Value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                ' Copies into SharedDocument under the DebtLetter3Header name before the path is
                ' saved. The level is the one stored before this write, or DatabaseStation when
                ' there is none.
                Dim existingpriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetter3HeaderFile", Globals.GlobalSettings.Database)
                SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetter3Header, SharedDocument.FileTypes.DebtLetter,
                                       If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            ' When Value is Nothing, the test above fails at IsNullOrWhiteSpace, so no copy is
            ' made. This line then throws on Value.ToString and nothing is saved.
            _Registry.SaveSettingDB("DebtLetter3HeaderFile",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' The level lookup for DebtLetter3FooterFile. The setter below repeats the same lookup inline.
    ''' </summary>
    Public Function DebtLetter3FooterPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetter3FooterFile",
                            Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' The footer counterpart of DebtLetter3HeaderFile, filed under the DebtLetter3Footer name.
    ''' </summary>
    Public Property DebtLetter3FooterFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetter3FooterFile")
            End If
            Return _Registry.GetSettingDB("DebtLetter3FooterFile", "",
                            Globals.GlobalSettings.Database,
                            True,
                            False)
        End Get
        Set(Value As String)
            ' Whitespace-only text such as "   " counts as blank here and skips the copy, but it
            ' is still saved below exactly as given.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso
               IO.File.Exists(Value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                Dim existingpriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetter3FooterFile", Globals.GlobalSettings.Database)
                ' Files the copy under DebtLetter3Footer with the DebtLetter type. A NoneAssigned
                ' level becomes Registry.Priority.Station.
                SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetter3Footer, SharedDocument.FileTypes.DebtLetter,
                                       If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            _Registry.SaveSettingDB("DebtLetter3FooterFile",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' The level lookup for DebtLetterMissedPaymentHeaderFile, the same key the setter below reads
    ''' inline.
    ''' </summary>
    Public Function DebtLetterMissedPaymentHeaderPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetterMissedPaymentHeaderFile",
                        Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' The same copy-then-save pattern as the numbered letter files, under the
    ''' DebtLetterMissedPaymentHeader name.
    ''' </summary>
    Public Property DebtLetterMissedPaymentHeaderFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterMissedPaymentHeaderFile")
            End If
            Return _Registry.GetSettingDB("DebtLetterMissedPaymentHeaderFile", "",
                           Globals.GlobalSettings.Database,
                           True,
                           False)
        End Get
        Set(Value As String)
            ' File.Exists resolves a relative path against the process's current directory, so the
            ' same text can pass this test on one run and fail it on another.
            If Not String.IsNullOrWhiteSpace(Value) AndAlso
               IO.File.Exists(Value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                Dim existingpriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterMissedPaymentHeaderFile", Globals.GlobalSettings.Database)
                ' Same order as the other letter files: copy the existing local file first, then
                ' save the path, even when no copy was made.
                SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterMissedPaymentHeader, SharedDocument.FileTypes.DebtLetter,
                                       If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            _Registry.SaveSettingDB("DebtLetterMissedPaymentHeaderFile",
                  Value.ToString, Globals.GlobalSettings.Site.SiteID,
                  Globals.GlobalSettings.Station.StationID,
                  Globals.GlobalSettings.CurrentUser.UserID,
                  True,
                  True,
                  Globals.GlobalSettings.Database,
                  True,
                  "")
        End Set
    End Property

    ''' <summary>
    ''' The level lookup for DebtLetterMissedPaymentFooterFile, the key the setter below reads
    ''' inline.
    ''' </summary>
    Public Function DebtLetterMissedPaymentFooterPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetterMissedPaymentFooterFile",
                        Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' The footer counterpart of DebtLetterMissedPaymentHeaderFile, filed under the
    ''' DebtLetterMissedPaymentFooter name.
    ''' </summary>
    Public Property DebtLetterMissedPaymentFooterFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterMissedPaymentFooterFile")
            End If
            Return _Registry.GetSettingDB("DebtLetterMissedPaymentFooterFile", "",
                                       Globals.GlobalSettings.Database,
                                       True,
                                       False)
        End Get
        Set(Value As String)
            If Not String.IsNullOrWhiteSpace(Value) AndAlso
               IO.File.Exists(Value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                Dim existingpriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterMissedPaymentFooterFile", Globals.GlobalSettings.Database)
                ' Uses the same level rule as the other file setters: NoneAssigned becomes
                ' Registry.Priority.Station and any other stored level is kept, so a key with no
                ' stored level is copied at Station.
                SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterMissedPaymentFooter, SharedDocument.FileTypes.DebtLetter,
                                       If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            _Registry.SaveSettingDB("DebtLetterMissedPaymentFooterFile",
                          Value.ToString, Globals.GlobalSettings.Site.SiteID,
                          Globals.GlobalSettings.Station.StationID,
                          Globals.GlobalSettings.CurrentUser.UserID,
                          True,
                          True,
                          Globals.GlobalSettings.Database,
                          True,
                          "")
        End Set
    End Property

    ''' <summary>
    ''' The level lookup for DebtLetterAdditionalDebtHeaderFile.
    ''' </summary>
    Public Function DebtLetterAdditionalDebtHeaderPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetterAdditionalDebtHeaderFile",
                        Globals.GlobalSettings.Database)
    End Function
    ''' <summary>
    ''' The same copy-then-save pattern under the DebtLetterAdditionalDebtHeader name.
    ''' </summary>
    Public Property DebtLetterAdditionalDebtHeaderFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DebtLetterAdditionalDebtHeaderFile")
            End If
            Return _Registry.GetSettingDB("DebtLetterAdditionalDebtHeaderFile", "",
                                       Globals.GlobalSettings.Database,
                                       True,
                                       False)
        End Get
        Set(Value As String)
            If Not String.IsNullOrWhiteSpace(Value) AndAlso
               IO.File.Exists(Value) AndAlso
               Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
                Dim existingpriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("DebtLetterAdditionalDebtHeaderFile", Globals.GlobalSettings.Database)
                ' Same order as the other letter files. A blank or missing path skips the copy,
                ' but it is still saved.
                SharedDocument.Update(Value, SharedDocument.DebtLetterFileNames.DebtLetterAdditionalDebtHeader, SharedDocument.FileTypes.DebtLetter,
                                       If(existingpriority = Registry.Priority.NoneAssigned, Registry.Priority.Station, existingpriority))
            End If
            ' Saves after the copy test, whatever its outcome. The key matches both the getter and
            ' DebtLetterAdditionalDebtHeaderPriority.
            _Registry.SaveSettingDB("DebtLetterAdditionalDebtHeaderFile",
                          Value.ToString, Globals.GlobalSettings.Site.SiteID,
                          Globals.GlobalSettings.Station.StationID,
                          Globals.GlobalSettings.CurrentUser.UserID,
                          True,
                          True,
                          Globals.GlobalSettings.Database,
                          True,
                          "")
        End Set
    End Property

    ''' <summary>
    ''' Looks up the stored level for the DebtLetterAdditionalDebtFooterFile key, passing the same
    ''' two arguments as the other level functions.
    ''' </summary>
    Public Function DebtLetterAdditionalDebtFooterPriority() As Registry.Priority
        Return Me._Registry.GetSettingPriorityDB("DebtLetterAdditionalDebtFooterFile",
                            Globals.GlobalSettings.Database)
    End Function

End Class
