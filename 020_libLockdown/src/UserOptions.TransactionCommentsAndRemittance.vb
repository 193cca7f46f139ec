Imports clDatabase
Imports Globals
Partial Public Class UserOptions


    ''' <summary>
    ''' This is a comment used on purchase order reports.
    ''' </summary>
    ''' <value>property returns the PurchaseOrder comment.</value>
    ''' <returns>String value containing the comment to be associated with purchase order reports.</returns>
    ''' <remarks>Control Hash stores the name of the control that is currently being edited.</remarks>
    Public Property POComment(Optional ByVal ControlName As String = "") As String
        Get
            ' Hashtable.Add throws ArgumentException when the control name is already a key, so
            ' pass ControlName only once per control while wiring up a screen. Routine reads
            ' should use the empty default, which skips registration. A ControlName of Nothing
            ' throws on Length.
            If ControlName.Length > 0 Then
                ' The key added here must be the same text as the key in the Get and Save calls of
                ' this property. Otherwise the control is mapped to a different option than the
                ' one it shows.
                ControlHash.Add(ControlName, "POComment")
            End If
            ' The fallback is empty text until a PO comment has been saved.
            Return _Registry.GetSettingDB("POComment", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Passes True in the sixth argument, as the PinReportComment setters do, while the
            ' per-transaction default comment setters pass False. Keep the flag as it is when
            ' copying a setter.
            _Registry.SaveSettingDB("POComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' CashDisbursement Trans in TRM requires a comment if Value = True
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransCashDisburseCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Same registration rule as POComment: a second Add with the same control name throws.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransCashDisbCommentReq")
            End If
            ' Falls back to "True", so cash disbursements require a comment until the option has
            ' been saved as False.
            Return _Registry.GetSettingDB("TransCashDisbCommentReq", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransCashDisbCommentReq", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Stores the Cash Disbursement Trans Comment
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransCashDisburseComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransCashDisbComment")
            End If
            Return _Registry.GetSettingDB("TransCashDisbComment", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' The comment-text setters pass False in the sixth argument, while the matching
            ' Required setters pass True.
            _Registry.SaveSettingDB("TransCashDisbComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns whether ChequeDisbursementBill Trans Comments are Required
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransBillCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransBillCommentRequired")
            End If
            ' Falls back to "True", so bill comments are required until saved otherwise.
            Return _Registry.GetSettingDB("TransBillCommentRequired", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransBillCommentRequired", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns the default  Trans Comment for a Cheque Disbursement Bill
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransBillComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransBillComment")
            End If
            Return _Registry.GetSettingDB("TransBillComment", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransBillComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns whether Cheque Disbursement Check Trans Comments are Required
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransCheckCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransCheckCommentRequired")
            End If
            ' Falls back to "True", so check comments are required until saved otherwise.
            Return _Registry.GetSettingDB("TransCheckCommentRequired", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransCheckCommentRequired", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns the default Trans Comment for a Cheque Disbursement Check
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransCheckComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransCheckComment")
            End If
            Return _Registry.GetSettingDB("TransCheckComment", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransCheckComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns whether Release Trans Comments are Required
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransReleaseCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransReleaseCommentRequired")
            End If
            ' Falls back to "True", so release comments are required until saved otherwise.
            Return _Registry.GetSettingDB("TransReleaseCommentRequired", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransReleaseCommentRequired", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns the default Trans Comment for a Release
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransReleaseComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransReleaseComment")
            End If
            ' Until a release comment is saved, this returns the fallback text "Balance at
            ' Release".
            Return _Registry.GetSettingDB("TransReleaseComment", "Balance at Release", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransReleaseComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns whether MoneyCount Trans Comments are Required
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransMoneyCountCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransCountCommentReq")
            End If
            ' Unlike the disbursement, release, fix and sweep flags, money counts fall back to not
            ' requiring a comment.
            Return _Registry.GetSettingDB("TransCountCommentReq", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransCountCommentReq", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property
    ''' <summary>
    ''' Returns the default Trans Comment for a Money Count
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransMoneyCountComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransCountComment")
            End If
            Return _Registry.GetSettingDB("TransCountComment", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransCountComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns whether Deposit Trans Comments are Required
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransDepositCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransDepositCommentReq")
            End If
            ' Falls back to "False", the same as money counts, so deposits need no comment until
            ' the option is saved as True.
            Return _Registry.GetSettingDB("TransDepositCommentReq", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransDepositCommentReq", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property
    ''' <summary>
    ''' Returns the default Trans Comment for a Deposit
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransDepositComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransDepositComment")
            End If
            Return _Registry.GetSettingDB("TransDepositComment", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransDepositComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns whether Fix Trans Comments are Required
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransFixCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransFixCommentReq")
            End If
            ' Falls back to "True", so fix comments are required until saved otherwise.
            Return _Registry.GetSettingDB("TransFixCommentReq", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransFixCommentReq", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns the default Trans Comment for a Fix
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransFixComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransFixComment")
            End If
            Return _Registry.GetSettingDB("TransFixComment", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransFixComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns whether Sweep Trans cooments are required 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransSweepCommentRequired(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransSweepCommentReq")
            End If
            ' Falls back to "True", so sweep comments are required until saved otherwise.
            Return _Registry.GetSettingDB("TransSweepCommentReq", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TransSweepCommentReq", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns the default Trans comment for a Sweep
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property TransSweepComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TransSweepComment")
            End If
            ' Until a sweep comment is saved, this returns the fallback text "Profit Sweep".
            Return _Registry.GetSettingDB("TransSweepComment", "Profit Sweep", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TransSweepComment", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns whether or not PinReportComment1 is enabled for OfficerBalancesRpt.
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>True is Comment1 should be enabled, false if it is just display only.</returns>
    ''' <remarks></remarks>
    ''' 
    Public Property PinReportComment1Enabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PinReportComment1Enabled")
            End If
            ' Falls back to "False", so Comment1 on the report stays display only until the option
            ' is saved as True.
            Return _Registry.GetSettingDB("PinReportComment1Enabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PinReportComment1Enabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns the Comment configured for Comment1 on the OfficerBalancesReport
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String to be displayed instead of "Comment1"</returns>
    ''' <remarks></remarks>
    ''' 
    Public Property PinReportComment1(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PinReportComment1")
            End If
            Return _Registry.GetSettingDB("PinReportComment1", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Unlike the transaction comment texts, the report labels save with True in the sixth
            ' argument.
            _Registry.SaveSettingDB("PinReportComment1", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns whether or not PinReportComment2 is enabled for OfficerBalancesRpt.
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <returns>True is Comment2 should be enabled, false if it is just display only.</returns>
    ''' <remarks></remarks>
    ''' 
    Public Property PinReportComment2Enabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PinReportComment2Enabled")
            End If
            ' Falls back to "False", so Comment2 stays display only until enabled.
            Return _Registry.GetSettingDB("PinReportComment2Enabled", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PinReportComment2Enabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Returns the Comment configured for Comment2 on the OfficerBalancesReport
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String to be displayed instead of "Comment2"</returns>
    ''' <remarks></remarks>
    ''' 
    Public Property PinReportComment2(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PinReportComment2")
            End If
            Return _Registry.GetSettingDB("PinReportComment2", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PinReportComment2", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stores the Last Bond Sweep for this database
    ''' </summary>
    ''' <value>A Date Value stored in the Registry Table</value>
    ''' <returns>A Date value.</returns>
    ''' <remarks>PropertyHash stores the name of the control that is currently being edited.</remarks>
    Public Property LastBondSweep(Optional ByVal ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastBondSweep")
            End If
            ' This fallback is a string that must be parsed into a date, while LastTagRemittance
            ' uses a date literal. "1/1/1990" reads as the first of January whether the culture
            ' puts the day or the month first, so the fallback comes out the same on any culture.
            Return _Registry.GetSettingDB("LastBondSweep", "1/1/1990", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As DateTime)
            ' DateTime.ToString uses the current culture and includes the time. A 3 April value
            ' saves as "4/3/…" under a month-first culture and reads back as 4 March under a
            ' day-first one, so save and read must run under the same date format.
            _Registry.SaveSettingDB("LastBondSweep", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the date the Tags were last remitted
    ''' </summary>
    ''' <value>DateTime</value>
    ''' <returns>DateTime</returns>
    ''' <remarks></remarks>
    Public Property LastTagRemittance(Optional ByVal ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastTagRemittance")
            End If
            ' #1/1/1900# is a Visual Basic date literal and is always month/day/year, whatever the
            ' culture. It is what this returns until a remittance date has been saved.
            Return _Registry.GetSettingDB("LastTagRemittance", #1/1/1900#, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As DateTime)
            _Registry.SaveSettingDB("LastTagRemittance", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Gets or Sets the date that Actions that are older than a certain date should be converted to Debt.
    ''' </summary>
    ''' <value>DateTime</value>
    ''' <returns>DateTime</returns>
    ''' <remarks></remarks>
    Public Property TRIPDebtOlderThanDate(Optional ByVal ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TRIPDebtOlderThanDate")
            End If
            ' Goes through GlobalSettings.Registry rather than the _Registry field, so this option
            ' does not touch _Registry.
            Return GlobalSettings.Registry.GetSettingDB("TRIPDebtOlderThanDate", #1/1/1900#, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As DateTime)
            ' Saved with the same culture-dependent ToString as the other dates, so it reads back
            ' correctly only under the same date format.
            GlobalSettings.Registry.SaveSettingDB("TRIPDebtOlderThanDate", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Keeps track of the last user to remit tags
    ''' </summary>
    ''' <value>Integer</value>
    ''' <returns>Integer</returns>
    ''' <remarks></remarks>
    Public Property LastTagRemittanceUserID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastTagRemittanceUserID")
            End If
            ' Falls back to "0", so 0 means no remitting user has been recorded yet.
            Return _Registry.GetSettingDB("LastTagRemittanceUserID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Integer)
            ' The user ID is stored as text and converted back to Integer on read.
            _Registry.SaveSettingDB("LastTagRemittanceUserID", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Option which allows users to optionally send TransComment for most Auto Types
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EnableAutoTransCommentEditing(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableAutoTransCommentEditing")
            End If
            Return _Registry.GetSettingDB("EnableAutoTransCommentEditing", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString yields "True" or "False", the same spellings as the getters'
            ' fallback strings. Saved values and fallbacks are therefore written the same way.
            _Registry.SaveSettingDB("EnableAutoTransCommentEditing", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Option which allows an authorized user to edit the TransAmount for selected Auto types.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EnableAutoTransTotalAmountEditing(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableAutoTransTotalAmountEditing")
            End If
            Return _Registry.GetSettingDB("EnableAutoTransTotalAmountEditing", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableAutoTransTotalAmountEditing", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Option which will remove any owed tags when a DTS Type 7 is run.
    ''' </summary>
    ''' <value>False allows the option to be disabled over time.</value>
    ''' <returns>False when option is disabled</returns>
    ''' <remarks></remarks>
    Public Property WriteOffOwedTagsOnRelease(Optional ByVal Controlname As String = "") As Boolean
        Get
            If Controlname.Length > 0 Then
                ControlHash.Add(Controlname, "WriteOffOwedTagsOnRelease")
            End If
            Return _Registry.GetSettingDB("WriteOffOwedTagsOnRelease", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WriteOffOwedTagsOnRelease", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Option which identifies that the credit card reader is available on the station
    ''' </summary>
    ''' <value>set false to disable </value>
    ''' <returns>False when option is disabled</returns>
    Public Property CreditCardReaderPresent(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CCRdrPresent")
            End If
            ' Falls back to "False", so a station reports no card reader until the option is saved
            ' as True.
            Return _Registry.GetSettingDB("CCRdrPresent", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            ' This is the only switch setter that passes False in the sixth argument. The other
            ' switches, including CreditCardReaderIsEncrypted, pass True; keep this difference
            ' when copying.
            _Registry.SaveSettingDB("CCRdrPresent", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Option which identifies if the credit card reader returns an encrypted swipe
    ''' </summary>
    ''' <value>False or True false disables encryption and is the default value.</value>
    ''' <returns>False when option is disabled</returns>
    Public Property CreditCardReaderIsEncrypted(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CreditCardReaderIsEncrypted")
            End If
            ' Falls back to "False", so swipes are treated as not encrypted until the option is
            ' saved as True.
            Return _Registry.GetSettingDB("CreditCardReaderIsEncrypted", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CreditCardReaderIsEncrypted", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' Falls back to "False" and follows the same registration and save pattern as the other
    ''' switches.
    ''' </summary>
    Public Property AllowMultipleRemittances(Optional ByVal Controlname As String = "") As Boolean
        Get
            If Controlname.Length > 0 Then
                ControlHash.Add(Controlname, "AllowMultipleRemittances")
            End If
            Return _Registry.GetSettingDB("AllowMultipleRemittances", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("AllowMultipleRemittances", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Option for future setting to disable TRIP Debt creation when remitting credits.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EnableRemitCredits(Optional ByVal Controlname As String = "") As Boolean
        Get
            If Controlname.Length > 0 Then
                ControlHash.Add(Controlname, "EnableRemitCredits")
            End If
            ' One of the few switches whose fallback is "True", so remitting credits is enabled
            ' until the option is saved as False.
            Return _Registry.GetSettingDB("EnableRemitCredits", "True", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableRemitCredits", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' An option to disable criteria for Backorders to display on the BackOderRpt
    ''' These type conditions can change.
    ''' 1. Backorder is included when BackorderDispatchID when Type = BackorderID
    ''' </summary>
    ''' <value>True/False</value>
    ''' <returns>False disables criteria</returns>
    ''' <remarks>Fills were previously configured to only work on a specific Backorder, this setting would allow fills on Additions to also be applied.</remarks>
    Public Property DisableBackorderFills(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DisableBackorderFills")
            End If
            ' Falls back to "False" until the option is saved.
            Return _Registry.GetSettingDB("DisableBackorderFills", "False", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DisableBackorderFills", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' True means station is configured to use the AlternatePullSheetRpt instead of the default (MultiObjectsDispatchRpt). We determined that a new 
    ''' Method was better for customers with limited tracker units.
    ''' </summary>
    ''' <value>True/false</value>
    ''' <returns>Default is false</returns>
    ''' <remarks>A new PullSheet was required so that a TRACKER unit could be retrieved from the Controller and traced to the Backorder. This enabled the ability to
    ''' track superfluous units that would previously be "Lost" because there was no way to program them for the next outage.</remarks>
    Public Property AlternatePullSheetReport(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' It reads False until the settings table holds another value under this key.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "AlternatePullSheetReport")
            End If
            Return _Registry.GetSettingDB("AlternatePullSheetReport", "False", GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("AlternatePullSheetReport", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property


End Class
