' Plays the recorded and synthesized voice prompts of a phone menu on one telephony channel. Most
' public methods speak one fixed prompt, or a short sequence of prompt files and text-to-speech
' fragments. Callers first set LineData and Config, which supply the channel device and voice
' format for every playback. They then set Language, whose setter builds the table that maps each
' WavFiles member to a language-specific file path. Most sequences pass one TermCode by reference
' through the Play overloads and PlayTTS: after a step returns anything other than TM_NORMTERM,
' the later steps are skipped and that code is returned to the caller.
Option Explicit On


Public Class Prompts

    ''' <summary>
    ''' Each member's numeric value is the prompt number in its file name, not an index:
    ''' BuildWavHash turns EnterPassword = 3 into E03.wav for English and S03a.wav for Spanish. Gaps
    ''' in the numbering simply produce no table entry.
    ''' </summary>
    Private Enum WavFiles
        PasswordUpdated = 2
        EnterPassword = 3
        AccountClosed = 4
        EnterID = 5
        EnterNewPassword = 6
        NumberNotRecognized = 7
        PhoneSystemProblem = 8
        ProductListProblem = 9
        UpdateMenuKeep = 10
        UpdateMenuChange = 11
        UpdateMenuDelete = 12
        ReturnToMainMenu = 13
        NoOrder = 14
        OrderReadingProblem = 15
        ItemCancelled = 16
        ItemNotChanged = 17
        UpdatedOrderIs = 18
        CurrentOrderIs = 19
        EnterItemQty = 20
        EnterItemCode = 21
        OnlyEnoughToBuy = 22
        ItemOutOfStock = 23
        ItemFullyRestricted = 24
        ItemPartiallyRestricted = 25
        SpendingLimitRestricted = 26
        PrivilegeLevelRestricted = 27
        BadItem = 28
        Ordered = 29
        RepeatOptions = 30
        MainMenuAddItem = 31
        MainMenuOrderRead = 32
        MainMenuOrderChange = 33
        MainMenuTransactionListen = 34
        MainMenuProductList = 35
        MainMenuPasswordChange = 37
        MainMenuHangUp = 38
        YouHave = 39
        Remaining = 40
        YouCanSpend = 41
        CreatePassword = 42
        SystemClosed = 43
        EnterSiteCode = 44
        MainMenuCreditCard = 45
        Press = 46
        ForYour = 47
        EndingIn = 48
        ToContinue = 49
        CorrectCard = 50
        MainMenuDebtListen = 55
        YouOwe = 56
        NoDebt = 57
        MainMenuPhoneTime = 58
        EnterAmount = 59
        NotEnoughMoney = 60
        YouHaveEntered = 61
        IsCorrect = 62
        IsIncorrect = 63
        YouHaveOrderd = 64
        InPhoneTime = 65
        PasswordWithLeadZero = 66
        Amount = 70
        AmmountIs = 71
        Fee = 72
        total = 73
        ErrorAmmount = 74
        Recept = 75
        CardProcessError = 77
        YesOrNo = 78
        ProcessFail = 91
    End Enum
    Public Enum Order
        Exists = 1
        DoesNotExist = 2
    End Enum

    Public Enum PhoneProductList
        Enabled = 1
        Disabled = 2
    End Enum

    ''' <summary>
    ''' Chooses the reason ItemResponse speaks when an item is not added as requested.
    ''' </summary>
    Public Enum OrderPromptType
        OUT_OF_STOCK = 1
        PRIVILEGE_LIMIT = 2
        RESTRICTION_LIMIT = 3
        SPENDING_LIMIT = 4
        BALANCE_LIMIT = 5
        BAD_ITEM = 6
        RESTRICTION_FULL = 7
        RESTRICTION_PARTIAL = 8
    End Enum

    ''' <summary>
    ''' Selects the file prefix and suffix in BuildWavHash; the field defaults to English, but the
    ''' table is only built when the Language property is assigned.
    ''' </summary>
    Public Enum Prompt_Languages
        English = 0
        Spanish = 1
    End Enum

    ''' <summary>
    ''' Supplies chdev, the channel device that every Play, PlayTTS and IntroMusic call targets, so
    ''' it must be set before any prompt is played.
    ''' </summary>
    Private _LineData As CTI32Engine.ChannelData
    ''' <summary>
    ''' Supplies vFormat, the voice format passed with every file playback.
    ''' </summary>
    Private _cfg As CTI32Engine.ConfigData
    ''' <summary>
    ''' Folder holding all prompt files, under the application's base directory; it is fixed at
    ''' construction, so every rebuilt table points here.
    ''' </summary>
    Private _WavPath As String = System.AppDomain.CurrentDomain.BaseDirectory & "\Prompts"
    ''' <summary>
    ''' Maps WavFiles members to full file paths for the current language. It stays Nothing until
    ''' Language is first assigned, so any prompt method that reads it before then fails with a
    ''' NullReferenceException; SelectLanguage and IntroMusic do not use it and can run first.
    ''' </summary>
    Private _WavHash As Hashtable
    Private _Language As Prompt_Languages = Prompt_Languages.English

    Public Property Config() As CTI32Engine.ConfigData
        Get
            Return _cfg
        End Get
        Set(ByVal Value As CTI32Engine.ConfigData)
            _cfg = Value
        End Set
    End Property

    Public Property LineData() As CTI32Engine.ChannelData
        Get
            Return _LineData
        End Get
        Set(ByVal Value As CTI32Engine.ChannelData)
            _LineData = Value
        End Set
    End Property

    Public Property Language() As Prompt_Languages
        Get
            Return _Language
        End Get
        Set(ByVal Value As Prompt_Languages)
            _Language = Value
            ' Rebuilding on every assignment keeps the table in step with the language, even when
            ' the same value is assigned again.
            BuildWavHash()
        End Set
    End Property
    Private Sub BuildWavHash()
        ' Builds wav file pointers based on language
        _WavHash = New Hashtable()
        Dim Letter As String
        Dim Ending As String
        ' Only the two defined languages set a prefix and suffix; any other value leaves both
        ' Nothing, which VB concatenates as empty text, giving bare names such as 03.
        Select Case _Language
            Case Prompt_Languages.English
                Letter = "E"
                Ending = ".wav"
            Case Prompt_Languages.Spanish
                Letter = "S"
                Ending = "a.wav"
        End Select
        Dim vw As Integer
        ' Iterating into an Integer means vw.ToString yields the digits rather than the member
        ' name, and the cast back to WavFiles forms the key. Example: MainMenuHangUp is 38, giving
        ' E38.wav in English and S38a.wav in Spanish, while PasswordUpdated is 2, padded to
        ' E02.wav.
        For Each vw In System.Enum.GetValues(GetType(WavFiles))
            _WavHash.Add(CType(vw, WavFiles), System.IO.Path.Combine(_WavPath, Letter & vw.ToString.PadLeft(2, CType("0"c, Char)) & Ending))
        Next vw
    End Sub

    ' Plays the named file, returns on abnormal termcode
    Public Sub Play(ByVal Filename As String, ByRef TermCode As CTI32NetLib.cti.TermCode)
        ' Defaults the terminating digits to ANY.
        Play(Filename, TermCode, "ANY")
    End Sub
    Public Sub Play(ByVal Filename As String, ByRef TermCode As CTI32NetLib.cti.TermCode, ByVal TermDigits As String)
        ' Plays the named file, returns on abnormal termcode
        If TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM Then
            TermCode = CTI32NetLib.cti.Play(_LineData.chdev, CTI32NetLib.cti.Source.CTI_FILE, _cfg.vFormat, Filename, 0, "", TermDigits, 1, "")
        End If
    End Sub

    ' Plays the text string, returns on abnormal termcode
    Public Sub PlayTTS(ByVal TTSString As String, ByRef TermCode As CTI32NetLib.cti.TermCode)
        If TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM Then
            ' Same gating as Play; text prompts always pass ANY as their terminating digits and
            ' pass no voice format.
            TermCode = CTI32NetLib.cti.PlayTTS(_LineData.chdev, TTSString, "ANY", 1, "")
        End If
    End Sub

    ' Select Language
    Public Function SelectLanguage() As CTI32NetLib.cti.TermCode
        ' Plays file 01 of both languages by explicit path rather than through _WavHash, so it
        ' works before Language has been set; if the English prompt ends abnormally, the Spanish
        ' one is skipped.
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(System.IO.Path.Combine(_WavPath, "E01.wav"), TermCode)
        Play(System.IO.Path.Combine(_WavPath, "S01a.wav"), TermCode)
        Return TermCode
    End Function

    ' Play the system closed prompt
    Public Function SystemClosed() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.SystemClosed)), TermCode)
        Return TermCode
    End Function

    ' Play the enter site code prompt
    Public Function EnterSiteCode() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' Passes an empty terminating-digit string instead of the default ANY, as the password, ID
        ' and several error prompts below also do.
        Play(CStr(_WavHash.Item(WavFiles.EnterSiteCode)), TermCode, "")
        Return TermCode
    End Function


    'play password updated
    Public Function PasswordUpdated(ByVal Password As String) As CTI32NetLib.cti.TermCode

        Dim i As Integer
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Dim TTSString As String = ""
        ' Puts a semicolon before each character, so password 4071 becomes ;4;0;7;1. An empty
        ' password leaves the string empty, and PlayTTS receives it as is.
        For i = 0 To Password.Length - 1
            TTSString = TTSString & ";" & Password.Substring(i, 1)
        Next

        ' The confirmation recording plays first, and the digits are spoken only if it ended
        ' normally.
        Play(CStr(_WavHash.Item(WavFiles.PasswordUpdated)), TermCode, "")
        PlayTTS(TTSString, TermCode)


        Return TermCode

    End Function


    ' Enter Password Prompt
    Public Function EnterPassword() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.EnterPassword)), TermCode, "")
        Return TermCode
    End Function

    ' Create Password Prompt
    Public Function CreatePassword() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' English plays the CreatePassword recording and Spanish plays the EnterNewPassword one; a
        ' language outside the enum plays nothing and returns TM_NORMTERM.
        Select Case _Language
            Case Prompt_Languages.English
                Play(CStr(_WavHash.Item(WavFiles.CreatePassword)), TermCode, "")
            Case Prompt_Languages.Spanish
                Play(CStr(_WavHash.Item(WavFiles.EnterNewPassword)), TermCode, "")
        End Select
        Return TermCode
    End Function

    ' play account closed
    Public Function AccountClosed() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.AccountClosed)), TermCode)
        Return TermCode
    End Function

    ' play Enter your ID prompt
    Public Function EnterID() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.EnterID)), TermCode, "")
        Return TermCode
    End Function

    ' Enter new password         - used in pw change menu
    Public Function NewPassword() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.EnterNewPassword)), TermCode, "")
        Return TermCode
    End Function

    ' play number not recognized prompt
    Public Function NumberNotRecognized() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.NumberNotRecognized)), TermCode, "")
        Return TermCode
    End Function

    ' play Phone is having difficulties prompt
    Public Function GenericError() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.PhoneSystemProblem)), TermCode, "")
        Return TermCode
    End Function

    ' Play There is a problem reading the...
    Public Function ProductListProblem() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ProductListProblem)), TermCode)
        Return TermCode
    End Function

    'Play Password with leading zero error 
    Public Function PasswordWithLeadZero() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.PasswordWithLeadZero)), TermCode)
        Return TermCode
    End Function

    ' play A problem occurred while processing your card
    Public Sub CardProcessError()
        ' Declared as a Sub, so the termination code of this prompt is dropped and the caller
        ' cannot tell whether it was interrupted; ProcessFail below behaves the same way.
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.CardProcessError)), TermCode)
    End Sub

    Public Sub ProcessFail()
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ProcessFail)), TermCode)
    End Sub

    ' play 1 to Change, 2 to keep, 3 to delete, 0 to Return to main menu
    Public Function OrderChangeOptions() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' All four option prompts share these terminating digits, so each can be cut short by 1,
        ' 2, 3 or *, and the first interruption also skips the remaining options.
        Dim ValidDigits As String = "123*"
        Play(CStr(_WavHash.Item(WavFiles.UpdateMenuKeep)), TermCode, ValidDigits)
        Play(CStr(_WavHash.Item(WavFiles.UpdateMenuChange)), TermCode, ValidDigits)
        Play(CStr(_WavHash.Item(WavFiles.UpdateMenuDelete)), TermCode, ValidDigits)
        Play(CStr(_WavHash.Item(WavFiles.ReturnToMainMenu)), TermCode, ValidDigits)
        Return TermCode
    End Function

    ' play No order on Record
    Public Function NothingOrdered() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.NoOrder)), TermCode)
        Return TermCode
    End Function
    ' play There was a problem reading that order
    Public Function OrderProblem() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.OrderReadingProblem)), TermCode)
        Return TermCode
    End Function


    ' play Item cancelled
    Public Function ItemCancelled() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ItemCancelled)), TermCode)
        Return TermCode
    End Function

    ' play item not changed
    Public Function ItemNotChanged() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ItemNotChanged)), TermCode)
        Return TermCode
    End Function

    ' play Updated order is
    Public Function UpdatedOrder(ByVal Amount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.UpdatedOrderIs)), TermCode)
        ' The integer amount is formatted by modGeneral.MoneyFormat before it is spoken, and the
        ' text is spoken only if the heading prompt ended normally.
        PlayTTS(modGeneral.MoneyFormat(Amount), TermCode)
        Return TermCode
    End Function

    ' play Current order is  
    Public Function CurrentOrder(ByVal Amount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.CurrentOrderIs)), TermCode)
        PlayTTS(modGeneral.MoneyFormat(Amount), TermCode)
        Return TermCode
    End Function

    ' play Enter quantity of item
    Public Function EnterQuantity() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.EnterItemQty)), TermCode)
        Return TermCode
    End Function

    ' plays Enter item 
    Public Function EnterItem() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.EnterItemCode)), TermCode)
        Return TermCode
    End Function

    ' plays respose to not adding a requested quantity of an item to the order
    Public Function ItemResponse(ByVal Type As OrderPromptType) As CTI32NetLib.cti.TermCode
        ' Passes a quantity of 0, which is spoken for BALANCE_LIMIT, SPENDING_LIMIT and
        ' RESTRICTION_PARTIAL, so those reasons need the two-argument overload.
        Return ItemResponse(Type, 0)
    End Function
    Public Function ItemResponse(ByVal Type As OrderPromptType, ByVal Quantity As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' Only three reasons follow their recording with the spoken Quantity, and
        ' RESTRICTION_LIMIT matches no branch, so it plays nothing and returns TM_NORMTERM.
        ' Example: BALANCE_LIMIT with 2 plays the OnlyEnoughToBuy file and then speaks 2.
        Select Case Type
            Case OrderPromptType.BALANCE_LIMIT
                Play(CStr(_WavHash.Item(WavFiles.OnlyEnoughToBuy)), TermCode)
                PlayTTS(Quantity.ToString(), TermCode)
            Case OrderPromptType.OUT_OF_STOCK
                Play(CStr(_WavHash.Item(WavFiles.ItemOutOfStock)), TermCode)
            Case OrderPromptType.PRIVILEGE_LIMIT
                Play(CStr(_WavHash.Item(WavFiles.PrivilegeLevelRestricted)), TermCode)
            Case OrderPromptType.SPENDING_LIMIT
                Play(CStr(_WavHash.Item(WavFiles.SpendingLimitRestricted)), TermCode)
                PlayTTS(Quantity.ToString(), TermCode)
            Case OrderPromptType.BAD_ITEM
                Play(CStr(_WavHash.Item(WavFiles.BadItem)), TermCode)
            Case OrderPromptType.RESTRICTION_FULL
                Play(CStr(_WavHash.Item(WavFiles.ItemFullyRestricted)), TermCode)
            Case OrderPromptType.RESTRICTION_PARTIAL
                Play(CStr(_WavHash.Item(WavFiles.ItemPartiallyRestricted)), TermCode)
                PlayTTS(Quantity.ToString(), TermCode)
        End Select
        Return TermCode
    End Function

    ' plays # item added to your order
    Public Function ItemAddedToOrder(ByVal Quantity As Integer, ByVal Description As String) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' The spoken text comes before the recording: quantity 3 and description Soap speak 3
        ' Soap, then the Ordered prompt plays.
        PlayTTS(Quantity & " " & Description, TermCode)
        Play(CStr(_WavHash.Item(WavFiles.Ordered)), TermCode)
        Return TermCode
    End Function

    Public Function IntroMusic() As CTI32NetLib.cti.TermCode
        ' Bypasses both the TermCode gating and the prompt table: it plays Intro.wav with an empty
        ' terminating-digit string and returns the library result directly.
        Return CTI32NetLib.cti.Play(_LineData.chdev, CTI32NetLib.cti.Source.CTI_FILE, _cfg.vFormat, System.IO.Path.Combine(_WavPath, "Intro.wav"), 0, "", "", 1, "")
    End Function

    ' play Press 1 to hear your order otherwise press 2 for systems options
    Public Function RepeatOptions() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.RepeatOptions)), TermCode)
        Return TermCode
    End Function

    ' PLAY MAIN MENU DEFAULT_Version=3
    Public Function PlayMainMenu(ByVal OrderExists As Boolean, ByVal Version As Integer, _
                Optional ByVal PhoneTimeAllowed As Boolean = False, Optional ByVal AllowPasswordChange As Boolean = True, Optional ByVal CreditCardAllowed As Boolean = False) As CTI32NetLib.cti.TermCode

        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' Every menu line except MainMenuOrderChange uses these ten digits; that one falls back to
        ' the default ANY.
        Dim ValidDigits As String = "0123456789"

        Play(CStr(_WavHash.Item(WavFiles.MainMenuAddItem)), TermCode, ValidDigits)
        ' Reading and changing an order are offered only when an order exists.
        If OrderExists Then
            Play(CStr(_WavHash.Item(WavFiles.MainMenuOrderRead)), TermCode, ValidDigits)
            Play(CStr(_WavHash.Item(WavFiles.MainMenuOrderChange)), TermCode)
        End If

        ' Version thresholds gate the optional entries. Credit card needs Version 5 or above plus
        ' CreditCardAllowed, debt needs 2 or above, and phone time needs 3 or above plus
        ' PhoneTimeAllowed. Example: Version 3 with an order and phone time plays add item, read
        ' order, change order, debt, phone time, transactions, password change and hang up; credit
        ' card is skipped because 3 is not above 4.
        If Version > 4 Then
            If CreditCardAllowed Then
                Play(CStr(_WavHash.Item(WavFiles.MainMenuCreditCard)), TermCode, ValidDigits)
            End If
        End If

        If Version > 1 Then
            Play(CStr(_WavHash.Item(WavFiles.MainMenuDebtListen)), TermCode, ValidDigits)
        End If

        If Version > 2 Then ' play this if the user has phone time or credit deposit
            If PhoneTimeAllowed Then
                Play(CStr(_WavHash.Item(WavFiles.MainMenuPhoneTime)), TermCode, ValidDigits)
            End If
        End If

        ' Transactions and hang-up are always offered; password change is offered only when
        ' AllowPasswordChange is set, which defaults to True.
        Play(CStr(_WavHash.Item(WavFiles.MainMenuTransactionListen)), TermCode, ValidDigits)
        If AllowPasswordChange Then
            Play(CStr(_WavHash.Item(WavFiles.MainMenuPasswordChange)), TermCode, ValidDigits)
        End If
        Play(CStr(_WavHash.Item(WavFiles.MainMenuHangUp)), TermCode, ValidDigits)

        Return TermCode
    End Function

    ' Play balance remaining less spending
    Public Function PlayBalanceRemaining(ByVal Balance As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Dim newbalance As Integer
        newbalance = Balance
        ' Negative balances are announced as zero: -500 is passed to MoneyFormat as 0.
        If newbalance < 0 Then newbalance = 0
        Play(CStr(_WavHash.Item(WavFiles.YouHave)), TermCode)
        PlayTTS(modGeneral.MoneyFormat(newbalance), TermCode)
        Play(CStr(_WavHash.Item(WavFiles.Remaining)), TermCode)
        Return TermCode
    End Function

    ' you can spend AMOUNT
    Public Function YouCanSpend(ByVal Amount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Dim newamount As Integer
        newamount = Amount
        ' Same clamp as PlayBalanceRemaining, but without the trailing Remaining prompt.
        If newamount < 0 Then newamount = 0
        Play(CStr(_WavHash.Item(WavFiles.YouCanSpend)), TermCode)
        PlayTTS(modGeneral.MoneyFormat(newamount), TermCode)
        Return TermCode
    End Function

    ' play balance remaining before spending
    Public Function PlayActualBalance(ByVal Amount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' Unlike PlayBalanceRemaining, the amount is not clamped, so a negative value reaches
        ' MoneyFormat unchanged.
        Play(CStr(_WavHash.Item(WavFiles.YouHave)), TermCode)
        PlayTTS(modGeneral.MoneyFormat(Amount), TermCode)
        Return TermCode
    End Function

    'Play Payment Method List
    Public Function PaymentMethodList(ByVal PaymentMethods As ArrayList) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Dim I As Integer = 0
        ' Each element is cast to WSPaymentMethod2, so any other type in the list raises
        ' InvalidCastException, and options are numbered from 1 in list order. Press, ForYour and
        ' EndingIn each start from their own TM_NORMTERM and their results are not kept, so those
        ' recordings play whatever the loop's TermCode is, while the spoken number, card type and
        ' digits follow it.
        For Each WSPayMethod As ResidentCardService.WSPaymentMethod2 In PaymentMethods
            I = I + 1
            Press()
            PlayTTS(CStr(I), TermCode)
            ForYour()
            PlayTTS(WSPayMethod.CardType, TermCode)
            EndingIn()
            ' Trim strips asterisks from both ends only, so ************1234 is spoken as 1234.
            PlayTTS(WSPayMethod.MaskedAccount.Trim("*"c), TermCode)
        Next
        ' With nine or more methods, a press 0 to continue line is added after the list; an empty
        ' list plays only the return prompt.
        If I > 8 Then
            Press()
            PlayTTS("0", TermCode)
            ToContinue()
        End If
        ' The return-to-menu result replaces TermCode, so the returned value reflects only that
        ' final prompt.
        TermCode = ReturnToMainMenu()
        Return TermCode
    End Function

    ' Play the credit card info and prompt to enter correct card
    Public Function CorrectCard(ByVal PaymentMethod As ResidentCardService.WSPaymentMethod2) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' Reads the card the same way as one PaymentMethodList entry, without the option number,
        ' and then plays the CorrectCard question.
        PlayTTS(PaymentMethod.CardType, TermCode)
        EndingIn()
        PlayTTS(PaymentMethod.MaskedAccount.Trim("*"c), TermCode)
        Play(CStr(_WavHash.Item(WavFiles.CorrectCard)), TermCode)
        Return TermCode
    End Function

    ' Play  1 For Yes 2 for no
    Public Function YesOrNo() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.YesOrNo)), TermCode)
        Return TermCode
    End Function

    'pay Amount
    Public Function Amount() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.Amount)), TermCode)
        Return TermCode
    End Function

    ' play Error amount is too high
    Public Function ErrorAmount() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ErrorAmmount)), TermCode)
        Return TermCode
    End Function
    'fee calculation
    Private Function Fee(ByVal DepositAmount As Decimal) As Integer
        ' CInt rounds DepositAmount times 0.1 to a whole number, so 3000 gives 300.
        Dim NewFee As Integer = CInt(DepositAmount * 0.1)
        ' Fees below 250 are raised to 250: a deposit of 1000 computes 100 and is charged 250.
        If NewFee < Val(250) Then NewFee = CInt(Val(250))
        Return NewFee
    End Function


    'plya your amount is
    Public Function AmmountIs(ByVal Ammount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM

        ' Speaks the amount, the fee and their sum in turn, each through MoneyFormat; for 1000
        ' that is 1000, 250 and 1250, and Fee is computed twice.
        Play(CStr(_WavHash.Item(WavFiles.AmmountIs)), TermCode)
        PlayTTS(modGeneral.MoneyFormat(Ammount), TermCode)
        Play(CStr(_WavHash.Item(WavFiles.Fee)), TermCode)

        PlayTTS(modGeneral.MoneyFormat(Fee(Ammount)), TermCode)
        Play(CStr(_WavHash.Item(WavFiles.total)), TermCode)

        PlayTTS(modGeneral.MoneyFormat(Fee(Ammount) + Ammount), TermCode)

        Return TermCode

    End Function
    

    ' play recept number
    Public Function Recept(ByVal Ammount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.Recept)), TermCode)
        ' Speaks the same total as AmmountIs, the amount plus Fee, so 3000 is spoken as 3300 and
        ' no separate number is played.
        PlayTTS(modGeneral.MoneyFormat(Fee(Ammount) + Ammount), TermCode)
        Return TermCode
    End Function


    ' play press
    Public Function Press() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.Press)), TermCode)
        Return TermCode
    End Function

    ' play for your 
    Public Function ForYour() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ForYour)), TermCode)
        Return TermCode
    End Function

    ' play ending in 
    Public Function EndingIn() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.EndingIn)), TermCode)
        Return TermCode
    End Function

    ' play To return to the main menu
    Public Function ReturnToMainMenu() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ReturnToMainMenu)), TermCode)
        Return TermCode
    End Function

    ' play to continue
    Public Function ToContinue() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.ToContinue)), TermCode)
        Return TermCode
    End Function

    ' play you owe what
    Public Function YouOwe() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' Plays only the recording; any amount owed has to be spoken by the caller.
        Play(CStr(_WavHash.Item(WavFiles.YouOwe)), TermCode)
        Return TermCode

    End Function

    ' play no debt exists
    Public Function NoDebt() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.NoDebt)), TermCode)
        Return TermCode
    End Function

    ' play enter amount of money
    Public Function EnterAmmount() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.EnterAmount)), TermCode)
        Return TermCode
    End Function

    ' play not enouge money
    Public Function NotEnoughMoney() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.NotEnoughMoney)), TermCode)
        Return TermCode
    End Function

    'play you have entered
    Public Function YouHaveEnterd(ByVal Amount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.YouHaveEntered)), TermCode)
        PlayTTS(modGeneral.MoneyFormat(Amount), TermCode)
        Return TermCode
    End Function

    'Play is correct
    Public Function IsCorrect() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.IsCorrect)), TermCode)
        Return TermCode
    End Function

    'Play is not correct
    Public Function IsIncorrect() As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        Play(CStr(_WavHash.Item(WavFiles.IsIncorrect)), TermCode)
        Return TermCode
    End Function
    'You have ordered for Amount
    Public Function YouHaveOrderd(ByVal Amount As Integer) As CTI32NetLib.cti.TermCode
        Dim TermCode As CTI32NetLib.cti.TermCode = CTI32NetLib.cti.TermCode.TM_NORMTERM
        ' Plays the heading, then the formatted amount, then the InPhoneTime recording, and each
        ' step runs only if the previous one ended normally.
        Play(CStr(_WavHash.Item(WavFiles.YouHaveOrderd)), TermCode)
        PlayTTS(modGeneral.MoneyFormat(Amount), TermCode)
        Play(CStr(_WavHash.Item(WavFiles.InPhoneTime)), TermCode)
        Return TermCode
    End Function

End Class
