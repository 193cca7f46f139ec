' Checks that text properties on many record types keep leading and trailing spaces exactly as
' assigned, while two Gender properties must reduce padded input to a bare letter. One method runs
' a straight sequence of blocks: each creates a New instance of a type, assigns literal values to
' chosen members, then reads each back and compares it with the same literal. A mismatch is thrown
' as an Exception carrying the member's label, the expected text and the text read back. A single
' handler at the end catches it and passes False and the exception text to LogSuccess. Because
' control leaves the Try at the first failure, the order of blocks and of checks inside each block
' decides which failure is reported and which checks are skipped.
Imports clDataAccessHelper
Imports clDatabase

Partial Public Class UnitTest
    Implements IDisposable

#Region "Untrimmed test classes"

    ''' <summary>
    ''' Assigns space-padded text to text members of many record types and throws on the first one
    ''' that does not read back exactly as written. The Gender members are the one exception: they
    ''' must come back as a single letter. Each type gets its own fresh New instance, so one type's
    ''' checks never depend on another type's state.
    ''' </summary>
    Public Sub ParseCheckUntrimmedProperties()
        ' No Finally and no rethrow follow, so the method returns normally whether every check
        ' passed or one failed. A caller learns the outcome only through what the handler passes
        ' to LogSuccess, never through an exception reaching it.
        Try
            ' One constant serves as both the assigned value and the expected value, so the two
            ' cannot drift apart. The leading and trailing spaces are what is under test.
            Const trimmingTestEdited As String = " Test123 "
            ' The constant is used by this block alone; every later block writes its expected text
            ' inline. Changing it changes both sides of this one comparison and nothing else. Its
            ' 9 characters, trimmed, would become the 7-character Test123, so any end-trimming
            ' setter gives a mismatch.
            Dim autoTransactionTest As New AutoTransaction

            ' A new AutoTransaction has only Comment assigned. Nothing else on the instance is
            ' read, so its other defaults do not affect the check.
            autoTransactionTest.Comment = trimmingTestEdited

            ' The message wraps the expected and actual values in double quotes so lost spaces are
            ' visible. For example, a trimming setter would produce: Expected " Test123 " Got
            ' "Test123".
            If autoTransactionTest.Comment <> trimmingTestEdited Then
                ' Inside a VB string literal a doubled quote stands for one quote character. So
                ' each run of three quotes here both opens or closes a literal and emits one
                ' visible quote around the value being reported.
                Throw New Exception("Trimming check failed for AutoTransaction.Comment: Expected """ & trimmingTestEdited & """ Got """ & autoTransactionTest.Comment & """")
            End If

            ' BankAccount is the only concatenation-style block with five members. Each has its
            ' own If, so at most one BankAccount mismatch is reported per run even when several of
            ' its fields lose their spaces.
            Dim BankAccountTest As New BankAccount

            ' All five fields are assigned before any is read. A setter that wrote into another
            ' field's storage therefore shows up as a mismatch on that other field. Three fields
            ' share the literal " 123 ", but each has its own check so the message names the field
            ' that changed.
            BankAccountTest.AccountNumber = " 123 "
            ' Routing reuses the 5-character literal given to AccountNumber. A trimmed read-back
            ' would be the 3-character 123 and fail its own check, independently of AccountNumber.
            BankAccountTest.Routing = " 123 "
            BankAccountTest.MicrAccount = " 123 "
            ' This text also has a space inside it. A setter that stripped every space, not only
            ' the ends, would return Info123 and fail, so the check covers inner spaces as well as
            ' the outer ones.
            BankAccountTest.FacilityCheckPrintInfo = " Info 123 "
            ' Likewise this value has an inner space, so a remove-all-spaces setter would yield
            ' BankInfo123 and fail. The extra word also keeps it distinct from the
            ' FacilityCheckPrintInfo text.
            BankAccountTest.BankCheckPrintInfo = " BankInfo 123 "

            ' If a getter returns Nothing, <> is True against any of these non-empty expectations,
            ' so the check fails. Both & and String.Format render Nothing as empty text, so the
            ' message shows Got "".
            If BankAccountTest.AccountNumber <> " 123 " Then
                ' The expected text appears twice: in the comparison and inside the message
                ' literal, where "" 123 "" renders as " 123 ". They are separate literals, so a
                ' change to one must be copied to the other or the message will report a different
                ' expectation from the one tested.
                Throw New Exception("Trimming check failed for BankAccount.AccountNumber: Expected "" 123 "" Got """ & BankAccountTest.AccountNumber & """")
            End If
            ' Routing is compared after AccountNumber. If both fail, only AccountNumber is named,
            ' and the Routing problem surfaces only once AccountNumber passes.
            If BankAccountTest.Routing <> " 123 " Then
                Throw New Exception("Trimming check failed for BankAccount.Routing: Expected "" 123 "" Got """ & BankAccountTest.Routing & """")
            End If
            ' MicrAccount is the last of the three members sharing " 123 ". Reaching this check
            ' means the first two already matched, so a failure here points at this setter or
            ' getter alone.
            If BankAccountTest.MicrAccount <> " 123 " Then
                Throw New Exception("Trimming check failed for BankAccount.MicrAccount: Expected "" 123 "" Got """ & BankAccountTest.MicrAccount & """")
            End If
            ' FacilityCheckPrintInfo and BankCheckPrintInfo hold different padded texts. A getter
            ' that returned one for the other would fail here, not pass silently.
            If BankAccountTest.FacilityCheckPrintInfo <> " Info 123 " Then
                ' Example: a setter applying Trim would store Info 123, 8 characters against the
                ' 10 assigned. The thrown message would then read Expected " Info 123 " Got "Info
                ' 123".
                Throw New Exception("Trimming check failed for BankAccount.FacilityCheckPrintInfo: Expected "" Info 123 "" Got """ & BankAccountTest.FacilityCheckPrintInfo & """")
            End If
            If BankAccountTest.BankCheckPrintInfo <> " BankInfo 123 " Then
                ' Example: trimming gives BankInfo 123, 12 characters against 14. This is the last
                ' BankAccount check, so passing it means all five members round-tripped.
                Throw New Exception("Trimming check failed for BankAccount.BankCheckPrintInfo: Expected "" BankInfo 123 "" Got """ & BankAccountTest.BankCheckPrintInfo & """")
            End If

            ' CashDrawer, CheckGroup and CreditReason each check one member. Their blocks are
            ' single assign-then-compare pairs with no sibling fields to disturb.
            Dim CashDrawerTest As New CashDrawer

            CashDrawerTest.KioskFolder = " folder123 "

            If CashDrawerTest.KioskFolder <> " folder123 " Then
                ' Example: a trimmed folder123 is 9 characters against the 11 assigned. The
                ' message then shows Got "folder123" with no spaces inside the quotes.
                Throw New Exception("Trimming check failed for CashDrawer.KioskFolder: Expected "" folder123 "" Got """ & CashDrawerTest.KioskFolder & """")
            End If

            ' A fresh CheckGroup. Only GroupName is assigned, so whatever the constructor leaves
            ' in its other members is never read here.
            Dim CheckGroupTest As New CheckGroup

            CheckGroupTest.GroupName = " checkgroup123 "

            If CheckGroupTest.GroupName <> " checkgroup123 " Then
                ' Example: checkgroup123 trimmed is 13 characters against 15. The label names the
                ' type and member so the log identifies the failing property without a debugger.
                Throw New Exception("Trimming check failed for CheckGroup.GroupName: Expected "" checkgroup123 "" Got """ & CheckGroupTest.GroupName & """")
            End If

            ' Contact gets two text members, both set before either is read. A setter that touched
            ' the other field is therefore caught on that field's own check.
            Dim ContactTest As New Contact

            ContactTest.SupervisorName = " Jordan "
            ' On Contact this member accepts a String, so the padding rule applies to it. The same
            ' member name on ResidentEvent takes a Guid and is checked differently further down.
            ContactTest.GUIDRef = " GUIDRef123 "

            ' SupervisorName is compared first. If both Contact members fail, the message names
            ' SupervisorName and GUIDRef is not read in that run.
            If ContactTest.SupervisorName <> " Jordan " Then
                Throw New Exception("Trimming check failed for Contact.SupervisorName: Expected "" Jordan "" Got """ & ContactTest.SupervisorName & """")
            End If
            If ContactTest.GUIDRef <> " GUIDRef123 " Then
                Throw New Exception("Trimming check failed for Contact.GUIDRef: Expected "" GUIDRef123 "" Got """ & ContactTest.GUIDRef & """")
            End If

            ' CreditReason has one member. Its block is the plain assign, compare and throw unit
            ' that every other block repeats with more fields.
            Dim CreditReasonTest As New CreditReason

            CreditReasonTest.CodeDescription = " description123 "

            ' Example: description123 is 14 characters, and with padding 16. An end-trimming
            ' setter returns the shorter text, so <> is True and the throw follows.
            If CreditReasonTest.CodeDescription <> " description123 " Then
                Throw New Exception("Trimming check failed for CreditReason.CodeDescription: Expected "" description123 "" Got """ & CreditReasonTest.CodeDescription & """")
            End If

            ' CustomerDetail is the last type whose messages are all built with & concatenation.
            ' From CustomerEntity's fourth check onward String.Format builds them instead, with
            ' the same resulting text layout.
            Dim CustomerDetailTest As New CustomerDetail

            ' All four CustomerDetail fields are set before the first check, so a setter that
            ' disturbed a sibling field is caught by that sibling's check.
            CustomerDetailTest.ReceiptAuthorizeStatement = " authorizestatement "
            CustomerDetailTest.BlindReceiptPrinter = " blindreceiptprinter "
            CustomerDetailTest.ImportFolder = " importfolder "
            CustomerDetailTest.WebPackEmailCode = " webpackemailcode "

            ' Checks run in assignment order: ReceiptAuthorizeStatement, BlindReceiptPrinter,
            ' ImportFolder, then WebPackEmailCode. The first that differs is the only one
            ' reported.
            If CustomerDetailTest.ReceiptAuthorizeStatement <> " authorizestatement " Then
                Throw New Exception("Trimming check failed for CustomerDetail.ReceiptAuthorizeStatement: Expected "" authorizestatement "" Got """ & CustomerDetailTest.ReceiptAuthorizeStatement & """")
            End If
            If CustomerDetailTest.BlindReceiptPrinter <> " blindreceiptprinter " Then
                Throw New Exception("Trimming check failed for CustomerDetail.BlindReceiptPrinter: Expected "" blindreceiptprinter "" Got """ & CustomerDetailTest.BlindReceiptPrinter & """")
            End If
            If CustomerDetailTest.ImportFolder <> " importfolder " Then
                Throw New Exception("Trimming check failed for CustomerDetail.ImportFolder: Expected "" importfolder "" Got """ & CustomerDetailTest.ImportFolder & """")
            End If
            If CustomerDetailTest.WebPackEmailCode <> " webpackemailcode " Then
                Throw New Exception("Trimming check failed for CustomerDetail.WebPackEmailCode: Expected "" webpackemailcode "" Got """ & CustomerDetailTest.WebPackEmailCode & """")
            End If

            ' CustomerEntity mixes both message styles. Its first three checks build the text with
            ' &, the fourth with String.Format, and the log line looks the same either way.
            Dim CustomerEntityTest As New CustomerEntity

            ' BookingID is set here without padding, so this check covers only that the value
            ' reads back exactly as assigned.
            CustomerEntityTest.BookingID = "123"
            ' ForeignReceiptNumber and the next two members are padded, unlike BookingID above.
            ' FinancialEntity and TransactionDetail later assign a padded BookingID, so each type
            ' carries its own expectation.
            CustomerEntityTest.ForeignReceiptNumber = " receipt "
            CustomerEntityTest.BoxCode = " boxcode "
            CustomerEntityTest.StartOverUserID = " startoveruserid "

            ' The expected value is the bare 3-character 123. A setter that added padding would
            ' fail here. One that trimmed would still pass, since there is nothing to trim.
            If CustomerEntityTest.BookingID <> "123" Then
                Throw New Exception("Trimming check failed for CustomerEntity.BookingID: Expected ""123"" Got """ & CustomerEntityTest.BookingID & """")
            End If
            ' Example: receipt trimmed is 7 characters against 9 assigned. An end-trimming setter
            ' fails here and stops the run before BoxCode is read.
            If CustomerEntityTest.ForeignReceiptNumber <> " receipt " Then
                Throw New Exception("Trimming check failed for CustomerEntity.ForeignReceiptNumber: Expected "" receipt "" Got """ & CustomerEntityTest.ForeignReceiptNumber & """")
            End If
            If CustomerEntityTest.BoxCode <> " boxcode " Then
                Throw New Exception("Trimming check failed for CustomerEntity.BoxCode: Expected "" boxcode "" Got """ & CustomerEntityTest.BoxCode & """")
            End If
            If CustomerEntityTest.StartOverUserID <> " startoveruserid " Then
                ' From here on the message is built with String.Format. Its shape matches the
                ' concatenated messages above: {0} is the property label, {1} the expected text
                ' and {2} the value read back.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "CustomerEntity.StartOverUserID", " startoveruserid ", CustomerEntityTest.StartOverUserID))
            End If

            ' DebitRelease is the first type whose checks all use String.Format. Its three members
            ' are set together and compared in the same order.
            Dim DebitReleaseTest As New DebitRelease

            DebitReleaseTest.CardNumber = " cardnumber "
            DebitReleaseTest.CardGUID = " cardguid "
            DebitReleaseTest.ErrorMessage = " errormessage "

            If DebitReleaseTest.CardNumber <> " cardnumber " Then
                ' Only the first argument is parsed for placeholders. The read-back value is
                ' passed as a plain argument, so braces or quotes inside it appear in the message
                ' as they are and cannot disturb the formatting.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "DebitRelease.CardNumber", " cardnumber ", DebitReleaseTest.CardNumber))
            End If
            If DebitReleaseTest.CardGUID <> " cardguid " Then
                ' CardGUID takes a padded word here, so on this type it is text and follows the
                ' keep-the-spaces rule.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "DebitRelease.CardGUID", " cardguid ", DebitReleaseTest.CardGUID))
            End If
            If DebitReleaseTest.ErrorMessage <> " errormessage " Then
                ' ErrorMessage is the last DebitRelease check. A pass means all three members
                ' returned their 2 padding spaces intact.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "DebitRelease.ErrorMessage", " errormessage ", DebitReleaseTest.ErrorMessage))
            End If

            ' DeductionRule repeats the three-member pattern. Its Name uses the same literal as
            ' several other types' Name members, but each is checked on its own instance.
            Dim DeductionRuleTest As New DeductionRule

            DeductionRuleTest.Name = " name "
            ' GUIDReference is assigned a plain padded word, so on this type it is a text member,
            ' not a Guid.
            DeductionRuleTest.GUIDReference = " guidreference "
            DeductionRuleTest.DefaultComment = " defaultcomment "

            ' Example: name trimmed is 4 characters against 6. The message would show Got "name",
            ' and GUIDReference and DefaultComment would go unchecked in that run.
            If DeductionRuleTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "DeductionRule.Name", " name ", DeductionRuleTest.Name))
            End If
            If DeductionRuleTest.GUIDReference <> " guidreference " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "DeductionRule.GUIDReference", " guidreference ", DeductionRuleTest.GUIDReference))
            End If
            If DeductionRuleTest.DefaultComment <> " defaultcomment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "DeductionRule.DefaultComment", " defaultcomment ", DeductionRuleTest.DefaultComment))
            End If

            ' A fresh EntityMessage with three text members. ReferenceGUID again takes text rather
            ' than a Guid.
            Dim EntityMessageTest As New EntityMessage

            ' Subject_Orig and Subject_Edited get different texts, so a getter that returned the
            ' edited subject for the original, or the reverse, fails. Identical values would hide
            ' such a mix-up.
            EntityMessageTest.Subject_Orig = " subject_orig "
            EntityMessageTest.Subject_Edited = " subject_edited "
            EntityMessageTest.ReferenceGUID = " referenceguid "

            ' Subject_Orig is compared before Subject_Edited. If the two getters were swapped,
            ' this first check reports the edited text in its Got part.
            If EntityMessageTest.Subject_Orig <> " subject_orig " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "EntityMessage.Subject_Orig", " subject_orig ", EntityMessageTest.Subject_Orig))
            End If
            If EntityMessageTest.Subject_Edited <> " subject_edited " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "EntityMessage.Subject_Edited", " subject_edited ", EntityMessageTest.Subject_Edited))
            End If
            If EntityMessageTest.ReferenceGUID <> " referenceguid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "EntityMessage.ReferenceGUID", " referenceguid ", EntityMessageTest.ReferenceGUID))
            End If

            ' EntitySet checks one member, Name, using the same padded literal DeductionRule used.
            ' The instances are unrelated, so a pass there says nothing here.
            Dim EntitySetTest As New EntitySet

            EntitySetTest.Name = " name "

            If EntitySetTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "EntitySet.Name", " name ", EntitySetTest.Name))
            End If

            ' FileTransfer gets five padded members on one fresh instance. No other member of the
            ' type is assigned or read.
            Dim FileTransferTest As New FileTransfer

            ' FileName, SiteCode, StationName, WindowsUser and Message are all padded. Each is
            ' compared separately and in the order assigned, so the first mismatch names the
            ' earliest affected field.
            FileTransferTest.FileName = " filename "
            FileTransferTest.SiteCode = " sitecode "
            FileTransferTest.StationName = " stationname "
            FileTransferTest.WindowsUser = " windowsuser "
            FileTransferTest.Message = " message "

            ' If FileName fails, SiteCode through Message are never compared in that run.
            ' Correcting FileName may reveal a further mismatch on the next run.
            If FileTransferTest.FileName <> " filename " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FileTransfer.FileName", " filename ", FileTransferTest.FileName))
            End If
            If FileTransferTest.SiteCode <> " sitecode " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FileTransfer.SiteCode", " sitecode ", FileTransferTest.SiteCode))
            End If
            If FileTransferTest.StationName <> " stationname " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FileTransfer.StationName", " stationname ", FileTransferTest.StationName))
            End If
            ' WindowsUser is the fourth of the five FileTransfer checks. A failure here implies
            ' FileName, SiteCode and StationName already matched.
            If FileTransferTest.WindowsUser <> " windowsuser " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FileTransfer.WindowsUser", " windowsuser ", FileTransferTest.WindowsUser))
            End If
            If FileTransferTest.Message <> " message " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FileTransfer.Message", " message ", FileTransferTest.Message))
            End If

            ' FinancialEntity has the widest mix: thirteen text fields that must keep their spaces
            ' and Gender, which must not. Keep them separate if fields are added. A new code-like
            ' field needs its own expectation and should not be assumed to follow either rule.
            Dim FinancialEntityTest As New FinancialEntity

            ' PhoneOrderID starts the run of text members that must keep their padding. All are
            ' assigned before any check, and the checks follow the same order.
            FinancialEntityTest.PhoneOrderID = " phoneorderid "
            FinancialEntityTest.OPUSID = " opusid "
            FinancialEntityTest.SocialSecurityID = " socialsecurityid "
            FinancialEntityTest.DOCNumber = " docnumber "
            FinancialEntityTest.DriversLicense = " driverslicense "
            FinancialEntityTest.ReleaseDisposition = " releasedisposition "
            FinancialEntityTest.FederalID = " federalid "
            FinancialEntityTest.Jurisdiction = " jurisdiction "
            FinancialEntityTest.EMType = " emtype "
            FinancialEntityTest.District = " district "
            FinancialEntityTest.HeldForAgency = " heldforagency "
            FinancialEntityTest.BillingCode = " billingcode "
            FinancialEntityTest.BookingID = " bookingid "
            ' Gender is set with the others but checked by a different rule. Padded text goes in
            ' and a single letter must come out; see the Gender check below.
            FinancialEntityTest.Gender = " F "

            ' Example: phoneorderid is 12 characters, 14 with padding. Losing either space makes
            ' <> True, and the remaining FinancialEntity checks, Gender included, are skipped.
            If FinancialEntityTest.PhoneOrderID <> " phoneorderid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.PhoneOrderID", " phoneorderid ", FinancialEntityTest.PhoneOrderID))
            End If
            If FinancialEntityTest.OPUSID <> " opusid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.OPUSID", " opusid ", FinancialEntityTest.OPUSID))
            End If
            If FinancialEntityTest.SocialSecurityID <> " socialsecurityid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.SocialSecurityID", " socialsecurityid ", FinancialEntityTest.SocialSecurityID))
            End If
            If FinancialEntityTest.DOCNumber <> " docnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.DOCNumber", " docnumber ", FinancialEntityTest.DOCNumber))
            End If
            If FinancialEntityTest.DriversLicense <> " driverslicense " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.DriversLicense", " driverslicense ", FinancialEntityTest.DriversLicense))
            End If
            If FinancialEntityTest.ReleaseDisposition <> " releasedisposition " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.ReleaseDisposition", " releasedisposition ", FinancialEntityTest.ReleaseDisposition))
            End If
            ' FederalID is the seventh padded FinancialEntity check. Reaching it means the six
            ' before it matched.
            If FinancialEntityTest.FederalID <> " federalid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.FederalID", " federalid ", FinancialEntityTest.FederalID))
            End If
            If FinancialEntityTest.Jurisdiction <> " jurisdiction " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.Jurisdiction", " jurisdiction ", FinancialEntityTest.Jurisdiction))
            End If
            If FinancialEntityTest.EMType <> " emtype " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.EMType", " emtype ", FinancialEntityTest.EMType))
            End If
            If FinancialEntityTest.District <> " district " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.District", " district ", FinancialEntityTest.District))
            End If
            If FinancialEntityTest.HeldForAgency <> " heldforagency " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.HeldForAgency", " heldforagency ", FinancialEntityTest.HeldForAgency))
            End If
            If FinancialEntityTest.BillingCode <> " billingcode " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.BillingCode", " billingcode ", FinancialEntityTest.BillingCode))
            End If
            ' BookingID here is padded, while on CustomerEntity it was not. The two types keep
            ' separate expectations, and changing one type's rule does not carry over to the
            ' other.
            If FinancialEntityTest.BookingID <> " bookingid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.BookingID", " bookingid ", FinancialEntityTest.BookingID))
            End If
            ' Gender is the one FinancialEntity field expected to come back changed. " F " goes in
            ' and "F" is expected back, so this property must strip the spaces that every other
            ' field here keeps. Expecting " F " instead would make the check fail against the
            ' normalising property.
            If FinancialEntityTest.Gender <> "F" Then
                ' The message reports the bare F as expected. If the property kept the padding,
                ' the message would read Expected "F" Got " F ", making the surplus spaces
                ' visible.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialEntity.Gender", "F", FinancialEntityTest.Gender))
            End If

            ' FinancialInterfaceDetail, InterfaceTransactionDetail and several later types each
            ' check a single text member with the same pattern.
            Dim FinancialInterfaceDetailTest As New FinancialInterfaceDetail

            FinancialInterfaceDetailTest.Response = " response "

            If FinancialInterfaceDetailTest.Response <> " response " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "FinancialInterfaceDetail.Response", " response ", FinancialInterfaceDetailTest.Response))
            End If

            Dim InterfaceTransactionDetailTest As New InterfaceTransactionDetail

            InterfaceTransactionDetailTest.InterfaceTransactionID = " interfacetransactionid "

            If InterfaceTransactionDetailTest.InterfaceTransactionID <> " interfacetransactionid " Then
                ' Example: interfacetransactionid is 22 characters, 24 padded. An end-trimming
                ' setter returns the 22-character form and the message shows it without spaces.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InterfaceTransactionDetail.InterfaceTransactionID", " interfacetransactionid ", InterfaceTransactionDetailTest.InterfaceTransactionID))
            End If

            Dim InventoryDetailTest As New InventoryDetail

            ' LineMessage here and on InvoiceDetail and Preorder is checked per type. A pass on
            ' one type says nothing about another, so each keeps its own assignment and
            ' comparison.
            InventoryDetailTest.LineMessage = " linemessage "
            InventoryDetailTest.CreditReference = " creditreference "
            InventoryDetailTest.AccountNumber = " accountnumber "
            InventoryDetailTest.SubAccountNumber = " subaccountnumber "
            InventoryDetailTest.BlanketAward = " blanketaward "

            If InventoryDetailTest.LineMessage <> " linemessage " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InventoryDetail.LineMessage", " linemessage ", InventoryDetailTest.LineMessage))
            End If
            If InventoryDetailTest.CreditReference <> " creditreference " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InventoryDetail.CreditReference", " creditreference ", InventoryDetailTest.CreditReference))
            End If
            ' InventoryDetail.AccountNumber is independent of BankAccount.AccountNumber. Here it
            ' holds the word accountnumber rather than 123, and each type's setter is exercised on
            ' its own instance.
            If InventoryDetailTest.AccountNumber <> " accountnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InventoryDetail.AccountNumber", " accountnumber ", InventoryDetailTest.AccountNumber))
            End If
            If InventoryDetailTest.SubAccountNumber <> " subaccountnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InventoryDetail.SubAccountNumber", " subaccountnumber ", InventoryDetailTest.SubAccountNumber))
            End If
            ' BlanketAward closes the InventoryDetail block. The same member on VendorDetail is
            ' checked separately at the very end.
            If InventoryDetailTest.BlanketAward <> " blanketaward " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InventoryDetail.BlanketAward", " blanketaward ", InventoryDetailTest.BlanketAward))
            End If

            ' InvoiceDetail has LineMessage and CreditLineMessage. Their texts differ by the
            ' credit prefix, so a getter that returned one for the other fails.
            Dim InvoiceDetailTest As New InvoiceDetail

            InvoiceDetailTest.LineMessage = " linemessage "
            InvoiceDetailTest.CreditLineMessage = " creditlinemessage "

            If InvoiceDetailTest.LineMessage <> " linemessage " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InvoiceDetail.LineMessage", " linemessage ", InvoiceDetailTest.LineMessage))
            End If
            If InvoiceDetailTest.CreditLineMessage <> " creditlinemessage " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "InvoiceDetail.CreditLineMessage", " creditlinemessage ", InvoiceDetailTest.CreditLineMessage))
            End If

            ' JobAssignment, JobPayGrade and Location each check one member. Their blocks are
            ' independent, and only the assigned member is read back.
            Dim JobAssignmentTest As New JobAssignment

            JobAssignmentTest.PayrollComment = " payrollcomment "

            If JobAssignmentTest.PayrollComment <> " payrollcomment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "JobAssignment.PayrollComment", " payrollcomment ", JobAssignmentTest.PayrollComment))
            End If

            Dim JobPayGradeTest As New JobPayGrade

            JobPayGradeTest.Name = " name "

            ' Example: name trimmed gives 4 characters against 6. The label JobPayGrade.Name tells
            ' it apart from the other types' Name checks that use the same literal.
            If JobPayGradeTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "JobPayGrade.Name", " name ", JobPayGradeTest.Name))
            End If

            Dim KioskTransactionTest As New KioskTransaction

            ' All nineteen KioskTransaction fields are assigned first, then checked in the same
            ' order. The first mismatch reported is therefore the earliest failing field in this
            ' list, and later fields go unchecked in that run.
            KioskTransactionTest.ReceiptNumber = " receiptnumber "
            KioskTransactionTest.Comment = " comment "
            KioskTransactionTest.Depositor = " depositor "
            KioskTransactionTest.CCAuthorization = " ccauthorization "
            KioskTransactionTest.CCLocation = " cclocation "
            KioskTransactionTest.CCTransactionID = " cctransactionid "
            KioskTransactionTest.GiftCardNumber = " giftcardnumber "
            KioskTransactionTest.KioskCode = " kioskcode "
            KioskTransactionTest.GUID = " guid "
            KioskTransactionTest.PhoneAccount = " phoneaccount "
            KioskTransactionTest.DepositorFirstName = " depositorfirstname "
            KioskTransactionTest.DepositorLastName = " depositorlastname "
            KioskTransactionTest.Address = " address "
            ' Address and Address2 differ only by the trailing digit in their texts. A getter
            ' wired to the other member returns the wrong text and fails instead of matching by
            ' chance.
            KioskTransactionTest.Address2 = " address2 "
            KioskTransactionTest.City = " city "
            KioskTransactionTest.State = " state "
            ' ZIP gets a word, not digits. The padded numeric-looking case is exercised on
            ' TransactionDetail.BusinessZipCode.
            KioskTransactionTest.ZIP = " zip "
            KioskTransactionTest.LastExportError = " lastexporterror "
            KioskTransactionTest.DepositorPhone = " depositorphone "

            ' Ordering example: if Comment and City both trim, only Comment is named, because it
            ' is compared second and City fifteenth.
            If KioskTransactionTest.ReceiptNumber <> " receiptnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.ReceiptNumber", " receiptnumber ", KioskTransactionTest.ReceiptNumber))
            End If
            If KioskTransactionTest.Comment <> " comment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.Comment", " comment ", KioskTransactionTest.Comment))
            End If
            If KioskTransactionTest.Depositor <> " depositor " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.Depositor", " depositor ", KioskTransactionTest.Depositor))
            End If
            If KioskTransactionTest.CCAuthorization <> " ccauthorization " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.CCAuthorization", " ccauthorization ", KioskTransactionTest.CCAuthorization))
            End If
            If KioskTransactionTest.CCLocation <> " cclocation " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.CCLocation", " cclocation ", KioskTransactionTest.CCLocation))
            End If
            If KioskTransactionTest.CCTransactionID <> " cctransactionid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.CCTransactionID", " cctransactionid ", KioskTransactionTest.CCTransactionID))
            End If
            If KioskTransactionTest.GiftCardNumber <> " giftcardnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.GiftCardNumber", " giftcardnumber ", KioskTransactionTest.GiftCardNumber))
            End If
            If KioskTransactionTest.KioskCode <> " kioskcode " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.KioskCode", " kioskcode ", KioskTransactionTest.KioskCode))
            End If
            If KioskTransactionTest.GUID <> " guid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.GUID", " guid ", KioskTransactionTest.GUID))
            End If
            If KioskTransactionTest.PhoneAccount <> " phoneaccount " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.PhoneAccount", " phoneaccount ", KioskTransactionTest.PhoneAccount))
            End If
            If KioskTransactionTest.DepositorFirstName <> " depositorfirstname " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.DepositorFirstName", " depositorfirstname ", KioskTransactionTest.DepositorFirstName))
            End If
            If KioskTransactionTest.DepositorLastName <> " depositorlastname " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.DepositorLastName", " depositorlastname ", KioskTransactionTest.DepositorLastName))
            End If
            If KioskTransactionTest.Address <> " address " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.Address", " address ", KioskTransactionTest.Address))
            End If
            If KioskTransactionTest.Address2 <> " address2 " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.Address2", " address2 ", KioskTransactionTest.Address2))
            End If
            If KioskTransactionTest.City <> " city " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.City", " city ", KioskTransactionTest.City))
            End If
            If KioskTransactionTest.State <> " state " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.State", " state ", KioskTransactionTest.State))
            End If
            If KioskTransactionTest.ZIP <> " zip " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.ZIP", " zip ", KioskTransactionTest.ZIP))
            End If
            If KioskTransactionTest.LastExportError <> " lastexporterror " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.LastExportError", " lastexporterror ", KioskTransactionTest.LastExportError))
            End If
            ' DepositorPhone is the last KioskTransaction check. Reaching it means all eighteen
            ' earlier members matched.
            If KioskTransactionTest.DepositorPhone <> " depositorphone " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "KioskTransaction.DepositorPhone", " depositorphone ", KioskTransactionTest.DepositorPhone))
            End If

            Dim LocationTest As New Location

            LocationTest.Name = " name "

            If LocationTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Location.Name", " name ", LocationTest.Name))
            End If

            Dim PaymentPlanTest As New PaymentPlan

            ' AgreementFormGUID is compared with Guid values, not padded text, so it has no
            ' surrounding spaces to lose. Its check only confirms that the assigned value is
            ' stored and read back unchanged.
            PaymentPlanTest.AgreementFormGUID = System.Guid.Empty
            PaymentPlanTest.Comment = " comment "
            PaymentPlanTest.GUIDRef = " guidref "

            ' The two text members are compared before AgreementFormGUID, so a text mismatch is
            ' reported ahead of any Guid mismatch on this instance.
            If PaymentPlanTest.Comment <> " comment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PaymentPlan.Comment", " comment ", PaymentPlanTest.Comment))
            End If
            If PaymentPlanTest.GUIDRef <> " guidref " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PaymentPlan.GUIDReft", " guidref ", PaymentPlanTest.GUIDRef))
            End If
            ' ToString is used only to put the Guid values into the message. The comparison itself
            ' is Guid against Guid.
            If PaymentPlanTest.AgreementFormGUID <> System.Guid.Empty Then
                ' Guid.ToString() with no argument uses the hyphenated D layout. Both sides
                ' therefore appear in the same form in the message.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PaymentPlan.AgreementFormGUID", System.Guid.Empty.ToString(), PaymentPlanTest.AgreementFormGUID.ToString()))
            End If

            ' PayrollDetail checks only Comment. The literal matches the one used on PaymentPlan,
            ' but the instances share nothing.
            Dim PayrollDetailTest As New PayrollDetail

            PayrollDetailTest.Comment = " comment "

            If PayrollDetailTest.Comment <> " comment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PayrollDetail.Comment", " comment ", PayrollDetailTest.Comment))
            End If

            Dim PendingCashLoadTest As New PendingCashLoad

            ' ItemGuid takes padded text directly, not a Guid, so it follows the same
            ' keep-the-spaces rule as any text field. The same holds for KioskTransaction.GUID,
            ' TransactionDetail.SignatureGuid and the ResidentProperty GUID batch fields.
            PendingCashLoadTest.ItemGuid = " itemguid "

            ' Example: itemguid is 8 characters, 10 padded. A trimming setter fails here, and the
            ' message reports Got "itemguid".
            If PendingCashLoadTest.ItemGuid <> " itemguid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PendingCashLoad.ItemGUID", " itemguid ", PendingCashLoadTest.ItemGuid))
            End If

            ' Preorder checks LineMessage on its own. InventoryDetail and InvoiceDetail assign the
            ' same literal to their LineMessage members.
            Dim PreorderTest As New Preorder

            PreorderTest.LineMessage = " linemessage "

            If PreorderTest.LineMessage <> " linemessage " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Preorder.LineMessage", " linemessage ", PreorderTest.LineMessage))
            End If

            ' Product checks a single member, PhoneticDescription, with no other Product member
            ' assigned.
            Dim ProductTest As New Product

            ProductTest.PhoneticDescription = " phoneticdescription "

            If ProductTest.PhoneticDescription <> " phoneticdescription " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Product.PhoneticDescription", " phoneticdescription ", ProductTest.PhoneticDescription))
            End If

            ' ProductGroup repeats the single-Name pattern with the shared padded literal.
            Dim ProductGroupTest As New ProductGroup

            ProductGroupTest.Name = " name "

            If ProductGroupTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ProductGroupTest.Name", " name ", ProductGroupTest.Name))
            End If

            ' PropertyKit gets KitName and Comment, both assigned before either is compared.
            Dim PropertyKitTest As New PropertyKit

            PropertyKitTest.KitName = " kitname "
            PropertyKitTest.Comment = " comment "

            If PropertyKitTest.KitName <> " kitname " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PropertyKit.KitName", " kitname ", PropertyKitTest.KitName))
            End If
            If PropertyKitTest.Comment <> " comment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PropertyKit.Comment", " comment ", PropertyKitTest.Comment))
            End If

            ' PropertyKitItem's ItemNumber uses the same literal as ResidentProperty.ItemNumber
            ' below. Each is verified on its own type.
            Dim PropertyKitItemTest As New PropertyKitItem

            PropertyKitItemTest.ItemDescription = " itemdescription "
            PropertyKitItemTest.ItemNumber = " itemnumber "

            If PropertyKitItemTest.ItemDescription <> " itemdescription " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PropertyKitItem.ItemDescription", " itemdescription ", PropertyKitItemTest.ItemDescription))
            End If
            If PropertyKitItemTest.ItemNumber <> " itemnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "PropertyKitItem.ItemNumber", " itemnumber ", PropertyKitItemTest.ItemNumber))
            End If

            ' Reconcile carries two comment members with distinct texts, deductioncomment and
            ' additioncomment, so cross-wiring between them fails a check.
            Dim ReconcileTest As New Reconcile

            ReconcileTest.DeductionComment = " deductioncomment "
            ReconcileTest.AdditionComment = " additioncomment "

            If ReconcileTest.DeductionComment <> " deductioncomment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Reconcile.DeductionComment", " deductioncomment ", ReconcileTest.DeductionComment))
            End If
            If ReconcileTest.AdditionComment <> " additioncomment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Reconcile.AdditionComment", " additioncomment ", ReconcileTest.AdditionComment))
            End If

            ' ResidentBalanceType checks one Name member with the shared literal.
            Dim ResidentBalanceTypeTest As New ResidentBalanceType

            ResidentBalanceTypeTest.Name = " name "

            If ResidentBalanceTypeTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentBalanceType.Name", " name ", ResidentBalanceTypeTest.Name))
            End If

            Dim ResidentEventTest As New ResidentEvent

            ' Contact.GUIDRef and PaymentPlan.GUIDRef take padded text, but ResidentEvent.GUIDRef
            ' takes a Guid, as does DocGUID. These two checks therefore only confirm
            ' round-tripping; a same-named member can differ in type from one record to the next.
            ResidentEventTest.DocGUID = System.Guid.Empty
            ' Guid.Empty is assigned to both Guid members, so each side of the following
            ' comparisons is the same value.
            ResidentEventTest.GUIDRef = System.Guid.Empty

            ' Both comparisons use the Guid <> operator on the full value. Padding has no meaning
            ' for these two members.
            If ResidentEventTest.DocGUID <> System.Guid.Empty Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentEvent.DocGUID", System.Guid.Empty.ToString(), ResidentEventTest.DocGUID.ToString()))
            End If
            If ResidentEventTest.GUIDRef <> System.Guid.Empty Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentEvent.GUIDRef", System.Guid.Empty.ToString(), ResidentEventTest.GUIDRef.ToString()))
            End If

            Dim ResidentPropertyTest As New ResidentProperty

            ' Location1 to Location3 and the five GUID batch fields each get a distinct text. A
            ' getter wired to the wrong backing value reads back another field's text and fails,
            ' not a coincidental match.
            ResidentPropertyTest.Location1 = " location1 "
            ResidentPropertyTest.Location2 = " location2 "
            ResidentPropertyTest.Location3 = " location3 "
            ' ItemNumber, BatchNumber and ReleasedTo are text members set between the location
            ' fields and the GUID batch fields, all before any comparison.
            ResidentPropertyTest.ItemNumber = " itemnumber "
            ResidentPropertyTest.BatchNumber = " batchnumber "
            ResidentPropertyTest.ReleasedTo = " releasedto "
            ' GUIDReference here is text, unlike ResidentEvent's Guid members just above.
            ResidentPropertyTest.GUIDReference = " guidreference "
            ResidentPropertyTest.GUIDReceiveBatch = " guidreceivebatch "
            ResidentPropertyTest.GUIDReleaseBatch = " guidreleasebatch "
            ResidentPropertyTest.GUIDReturnBatch = " guidreturnbatch "
            ResidentPropertyTest.GUIDRetireBatch = " guidretirebatch "
            ResidentPropertyTest.GUIDFacilityReceiveBatch = " guidfacilityreceivebatch "

            ' Location1 is compared first. A failure here skips the other eleven ResidentProperty
            ' checks and every later type.
            If ResidentPropertyTest.Location1 <> " location1 " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.Location1", " location1 ", ResidentPropertyTest.Location1))
            End If
            If ResidentPropertyTest.Location2 <> " location2 " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.Location2", " location2 ", ResidentPropertyTest.Location2))
            End If
            If ResidentPropertyTest.Location3 <> " location3 " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.Location3", " location3 ", ResidentPropertyTest.Location3))
            End If
            If ResidentPropertyTest.ItemNumber <> " itemnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProeprty.ItemNumber", " itemnumber ", ResidentPropertyTest.ItemNumber))
            End If
            If ResidentPropertyTest.BatchNumber <> " batchnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.BatchNumber", " batchnumber ", ResidentPropertyTest.BatchNumber))
            End If
            If ResidentPropertyTest.ReleasedTo <> " releasedto " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.ReleasedTo", " releasedto ", ResidentPropertyTest.ReleasedTo))
            End If
            If ResidentPropertyTest.GUIDReference <> " guidreference " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.GUIDReference", " guidreference ", ResidentPropertyTest.GUIDReference))
            End If
            If ResidentPropertyTest.GUIDReceiveBatch <> " guidreceivebatch " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.GUIDReceiveBatch", " guidreceivebatch ", ResidentPropertyTest.GUIDReceiveBatch))
            End If
            If ResidentPropertyTest.GUIDReleaseBatch <> " guidreleasebatch " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.GUIDReleaseBatch", " guidreleasebatch ", ResidentPropertyTest.GUIDReleaseBatch))
            End If
            If ResidentPropertyTest.GUIDReturnBatch <> " guidreturnbatch " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.GUIDReturnBatch", " guidreturnbatch ", ResidentPropertyTest.GUIDReturnBatch))
            End If
            If ResidentPropertyTest.GUIDRetireBatch <> " guidretirebatch " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.GUIDRetireBatch", " guidretirebatch ", ResidentPropertyTest.GUIDRetireBatch))
            End If
            ' GUIDFacilityReceiveBatch is the twelfth and last ResidentProperty check. Its text
            ' shares the guid prefix with the other batch fields but differs after it.
            If ResidentPropertyTest.GUIDFacilityReceiveBatch <> " guidfacilityreceivebatch " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentProperty.GUIDFacilityReceiveBatch", " guidfacilityreceivebatch ", ResidentPropertyTest.GUIDFacilityReceiveBatch))
            End If

            ' ResidentWorkerJob checks only Name, again with the shared padded literal.
            Dim ResidentWorkerJobTest As New ResidentWorkerJob

            ResidentWorkerJobTest.Name = " name "

            If ResidentWorkerJobTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "ResidentWorkerJob.Name", " name ", ResidentWorkerJobTest.Name))
            End If

            ' Restriction has two separate comment fields with different texts, so a setter that
            ' fed AutoBillingFundComment into Comment, or the reverse, fails one of the two
            ' checks.
            Dim RestrictionTest As New Restriction

            RestrictionTest.AutoBillingFundComment = " autobillingfundcomment "
            RestrictionTest.Comment = " comment "

            ' AutoBillingFundComment is compared before Comment, so if both fail the message names
            ' AutoBillingFundComment.
            If RestrictionTest.AutoBillingFundComment <> " autobillingfundcomment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Restriction.AutoBillingFundComment", " autobillingfundcomment ", RestrictionTest.AutoBillingFundComment))
            End If
            If RestrictionTest.Comment <> " comment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Restriction.Comment", " comment ", RestrictionTest.Comment))
            End If

            ' RestrictionAssignment has its own Comment member, checked on a fresh instance
            ' independent of Restriction.Comment above.
            Dim RestrictionAssignmentTest As New RestrictionAssignment

            RestrictionAssignmentTest.Comment = " comment "

            If RestrictionAssignmentTest.Comment <> " comment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "RestrictionAssignment.Comment", " comment ", RestrictionAssignmentTest.Comment))
            End If

            ' Only Gender is assigned on this instance, so RestrictionRule's other members are not
            ' exercised by this method.
            Dim RestrictionRuleTest As New RestrictionRule

            ' The padding is on purpose. The check depends on the property removing it, not on the
            ' caller passing a bare code.
            RestrictionRuleTest.Gender = " F "

            ' This is the same rule as FinancialEntity.Gender. The padded " F " must read back as
            ' the single letter "F", so RestrictionRule.Gender is held to the normalising
            ' behaviour, not the untrimmed one.
            If RestrictionRuleTest.Gender <> "F" Then
                ' Example: a property that kept its input would return 3 characters, " F ",
                ' against the 1-character expectation, and the message would show Got " F ".
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "RestrictionRule.Gender", "F", RestrictionRuleTest.Gender))
            End If

            ' SavedTransaction gets Name and Comment with distinct texts, assigned together and
            ' then compared in order.
            Dim SavedTransactionTest As New SavedTransaction

            SavedTransactionTest.Name = " name "
            SavedTransactionTest.Comment = " comment "

            If SavedTransactionTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "SavedTransaction.Name", " name ", SavedTransactionTest.Name))
            End If
            If SavedTransactionTest.Comment <> " comment " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "SavedTransaction.Comment", " comment ", SavedTransactionTest.Comment))
            End If

            ' Station checks one Name member with the shared literal.
            Dim StationTest As New Station

            StationTest.Name = " name "

            If StationTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Station.Name", " name ", StationTest.Name))
            End If

            ' CheckPaidTo and CheckMemo get distinct padded texts for the same reason: any
            ' cross-wiring between Tag's text fields becomes a visible mismatch, not an accidental
            ' pass.
            Dim TagTest As New Tag

            TagTest.Name = " name "
            TagTest.CheckPaidTo = " checkpaidto "
            TagTest.CheckMemo = " checkmemo "

            ' Example: checkpaidto is 11 characters, 13 padded. Name is compared before it, so a
            ' Name failure hides any CheckPaidTo or CheckMemo problem in that run.
            If TagTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Tag.Name", " name ", TagTest.Name))
            End If
            If TagTest.CheckPaidTo <> " checkpaidto " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Tag.CheckPaidTo", " checkpaidto ", TagTest.CheckPaidTo))
            End If
            If TagTest.CheckMemo <> " checkmemo " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Tag.CheckMemo", " checkmemo ", TagTest.CheckMemo))
            End If

            ' Transaction checks GUIDReference only. As on DeductionRule and ResidentProperty, the
            ' member takes padded text here.
            Dim TransactionTest As New Transaction

            TransactionTest.GUIDReference = " guidreference "

            If TransactionTest.GUIDReference <> " guidreference " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "Transaction.GUIDReference", " guidreference ", TransactionTest.GUIDReference))
            End If

            Dim TransactionDetailTest As New TransactionDetail

            ' TransactionDetail follows the same pattern across twenty-two fields: assign
            ' everything, then compare in assignment order. Only the first mismatch is reported.
            TransactionDetailTest.CaseNumber = " casenumber "
            TransactionDetailTest.CustomCondition = " customcondition "
            TransactionDetailTest.Courtroom = " courtroom "
            TransactionDetailTest.AddItemNumber = " additemnumber "
            TransactionDetailTest.WarrantNumber = " warrantnumber "
            TransactionDetailTest.CitationNumber = " citationnumber "
            TransactionDetailTest.ArrestNumber = " arrestnumber "
            TransactionDetailTest.CauseNumber = " causenumber "
            TransactionDetailTest.BusinessAddress = " businessaddress "
            TransactionDetailTest.BusinessCity = " businesscity "
            TransactionDetailTest.BusinessState = " businessstate "
            ' The value looks numeric but is padded too. BusinessZipCode must keep " 12345 " as
            ' text with its spaces, not normalise it or convert it to a number.
            TransactionDetailTest.BusinessZipCode = " 12345 "
            TransactionDetailTest.VendorID = " vendorid "
            TransactionDetailTest.SocialSecurityNumber = " socialsecuritynumber "
            TransactionDetailTest.StateID = " stateid "
            TransactionDetailTest.InstitutionName = " institutionname "
            ' SignatureGuid takes a padded word. On this type it is text and must keep both
            ' spaces.
            TransactionDetailTest.SignatureGuid = " signatureguid "
            TransactionDetailTest.DebtNumber = " debtnumber "
            TransactionDetailTest.RemoteLoadTransID = " remoteloadtransid "
            TransactionDetailTest.BookingID = " bookingid "
            TransactionDetailTest.DepositorPhone = " depositorphone "
            ' DepositorZip sits beside DepositorPhone, and both also appear on KioskTransaction.
            ' Passing there does not cover this type, so both are repeated here.
            TransactionDetailTest.DepositorZip = " depositorzip "

            ' Ordering example: BusinessZipCode is the twelfth comparison, so its failure is
            ' reported only after the eleven checks before it have passed.
            If TransactionDetailTest.CaseNumber <> " casenumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.CaseNumber", " casenumber ", TransactionDetailTest.CaseNumber))
            End If
            If TransactionDetailTest.CustomCondition <> " customcondition " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.CustomCondition", " customcondition ", TransactionDetailTest.CustomCondition))
            End If
            If TransactionDetailTest.Courtroom <> " courtroom " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.Courtroom", " courtroom ", TransactionDetailTest.Courtroom))
            End If
            If TransactionDetailTest.AddItemNumber <> " additemnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.AddItemNumber", " additemnumber ", TransactionDetailTest.AddItemNumber))
            End If
            If TransactionDetailTest.WarrantNumber <> " warrantnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.WarrantNumber", " warrantnumber ", TransactionDetailTest.WarrantNumber))
            End If
            If TransactionDetailTest.CitationNumber <> " citationnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.CitationNumber", " citationnumber ", TransactionDetailTest.CitationNumber))
            End If
            If TransactionDetailTest.ArrestNumber <> " arrestnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.ArrestNumber", " arrestnumber ", TransactionDetailTest.ArrestNumber))
            End If
            If TransactionDetailTest.CauseNumber <> " causenumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.CauseNumber", " causenumber ", TransactionDetailTest.CauseNumber))
            End If
            If TransactionDetailTest.BusinessAddress <> " businessaddress " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.BusinessAddress", " businessaddress ", TransactionDetailTest.BusinessAddress))
            End If
            If TransactionDetailTest.BusinessCity <> " businesscity " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.BusinessCity", " businesscity ", TransactionDetailTest.BusinessCity))
            End If
            If TransactionDetailTest.BusinessState <> " businessstate " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.BusinessState", " businessstate ", TransactionDetailTest.BusinessState))
            End If
            ' Example: " 12345 " is 7 characters. A trimmed read-back of 12345 has 5, and the
            ' message would show Got "12345".
            If TransactionDetailTest.BusinessZipCode <> " 12345 " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.BusinessZipCode", " 12345 ", TransactionDetailTest.BusinessZipCode))
            End If
            If TransactionDetailTest.VendorID <> " vendorid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.VendorID", " vendorid ", TransactionDetailTest.VendorID))
            End If
            If TransactionDetailTest.SocialSecurityNumber <> " socialsecuritynumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.SocialSecurityNumber", " socialsecuritynumber ", TransactionDetailTest.SocialSecurityNumber))
            End If
            If TransactionDetailTest.StateID <> " stateid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.StateID", " stateid ", TransactionDetailTest.StateID))
            End If
            If TransactionDetailTest.InstitutionName <> " institutionname " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.InstitutionName", " institutionname ", TransactionDetailTest.InstitutionName))
            End If
            ' The label in the message spells the member SignatureGUID. The comparison itself
            ' reads the SignatureGuid property assigned above.
            If TransactionDetailTest.SignatureGuid <> " signatureguid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.SignatureGUID", " signatureguid ", TransactionDetailTest.SignatureGuid))
            End If
            If TransactionDetailTest.DebtNumber <> " debtnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.DebtNumber", " debtnumber ", TransactionDetailTest.DebtNumber))
            End If
            If TransactionDetailTest.RemoteLoadTransID <> " remoteloadtransid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.RemoteLoadTransID", " remoteloadtransid ", TransactionDetailTest.RemoteLoadTransID))
            End If
            If TransactionDetailTest.BookingID <> " bookingid " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.BookingID", " bookingid ", TransactionDetailTest.BookingID))
            End If
            If TransactionDetailTest.DepositorPhone <> " depositorphone " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.DepositorPhone", " depositorphone ", TransactionDetailTest.DepositorPhone))
            End If
            If TransactionDetailTest.DepositorZip <> " depositorzip " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionDetail.DepositorZIP", " depositorzip ", TransactionDetailTest.DepositorZip))
            End If

            ' TransactionType checks one Name member with the shared literal.
            Dim TransactionTypeTest As New TransactionType

            TransactionTypeTest.Name = " name "

            If TransactionTypeTest.Name <> " name " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "TransactionType.Name", " name ", TransactionTypeTest.Name))
            End If

            ' UserIDString is the only User field checked. Other User members are neither assigned
            ' nor read, so their behaviour is not covered by this method.
            Dim UserTest As New User

            UserTest.UserIDString = " useridstring "

            If UserTest.UserIDString <> " useridstring " Then
                ' Example: useridstring is 12 characters, 14 padded. A trimming setter fails here,
                ' and VendorDetail is never reached.
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "User.UserIDString", " useridstring ", UserTest.UserIDString))
            End If

            ' SubAccountNumber and BlanketAward are also checked on InventoryDetail. A pass there
            ' proves nothing for VendorDetail, so both are assigned and compared again here.
            Dim VendorDetailTest As New VendorDetail

            VendorDetailTest.SubAccountNumber = " subaccountnumber "
            VendorDetailTest.BlanketAward = " blanketaward "

            If VendorDetailTest.SubAccountNumber <> " subaccountnumber " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "VendorDetail.SubAccountNumber", " subaccountnumber ", VendorDetailTest.SubAccountNumber))
            End If
            ' BlanketAward is the final check of the run. If it passes, control leaves the Try
            ' without entering the handler.
            If VendorDetailTest.BlanketAward <> " blanketaward " Then
                Throw New Exception(String.Format("Trimming check failed for {0}: Expected ""{1}"" Got ""{2}""", "VendorDetail.BlanketAward", " blanketaward ", VendorDetailTest.BlanketAward))
            End If
        Catch ex As Exception
            ' Every Throw above lands here, as does any exception raised by a constructor or by a
            ' property setter or getter. So one run logs at most one failure and skips every check
            ' after it. ex.ToString carries the message plus the stack trace, which points at the
            ' failing check. When all checks pass, this method logs nothing.
            LogSuccess(False, ex.ToString)
        End Try
    End Sub

#End Region

End Class
