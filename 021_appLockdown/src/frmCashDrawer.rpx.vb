' Defines part of a cash drawer report built on the ActiveReports section report, choosing at
' compile time between the SQL Server client and the Adaptive Server Anywhere client through the
' TARGET_DB constant. The class declares per-report fields for a transaction, its detail, a
' financial entity and a cash drawer, alongside designer labels for each bill and coin
' denomination. Three Boolean properties act as layout switches: each setter records the flag and
' then shows or hides a fixed group of caption and value controls together, so a block of the
' report appears or disappears as a unit. The three switches are independent of each other, and
' the getters only echo the stored flag.
#If TARGET_DB <> "INFORMIX" Then
Imports System.Data.SqlClient
#Else
Imports iAnywhere.Data.AsaClient
#End If


Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown
Partial Public Class rptCashDrawer
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Shade As Boolean
    Private _OrigTransaction As Transaction
    Private _TransactionDetail As TransactionDetail
    Private _Resident As FinancialEntity
    Private _SimpleTotal As Boolean
    Private _DisplayWriteAmount As Boolean

    Private _SeperateTransactionCounts As Boolean

    Private _CashDrawer As CashDrawer
    ''' <summary>
    ''' Public field, so callers assign it directly and no visibility logic runs when it changes,
    ''' unlike the property switches below.
    ''' </summary>
    Public _IsDOCMoneyReceipt As Boolean
    Private Const MAX_GROUP As Integer = 1
#Region " ActiveReports Designer generated code "

    ''' <summary>
    ''' Designer controls: count labels for six bill values (100 down to 1) and six coin values (100
    ''' down to 1), matching total labels for each, plus header and caption labels.
    ''' </summary>
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPageDOCName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageHeaderBackground As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblDoc As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDOCName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUserName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAdd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDOC As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt100Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt50Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt20Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt10Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt5Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt1Bills As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt100Coin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt50Coin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt25Coin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt10Coin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt5Coin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txt1Coin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBeginningBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmountSimple As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalItems As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal100 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal50 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCoin100 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCoin50 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCoin25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCoin10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCoin5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalCoin1 As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region

    ''' <summary>
    ''' Switches the coin breakdown on or off; the getter returns the stored flag and does not
    ''' inspect the controls, so it reflects the last value set rather than what is currently
    ''' visible.
    ''' </summary>
    Public Property DisplayCoinDetails() As Boolean
        Get
            Return _DisplayCoinDetails
        End Get
        Set(ByVal Value As Boolean)
            ' The flag is stored before any control changes, so the getter reports the requested
            ' state even if a later visibility assignment throws.
            _DisplayCoinDetails = Value

            ' True shows 16 controls: caption and value pairs for the 1, 5, 10, 25, 50 and 100
            ' coin totals, the coin detail pair and the manual pair. False hides the same 16, so
            ' setting the same value twice leaves the layout unchanged.
            If _DisplayCoinDetails Then

                Me.lblTotalCoin1Label.Visible = True
                Me.lblTotalCoin1.Visible = True
                Me.lblTotalCoin5Label.Visible = True
                Me.lblTotalCoin5.Visible = True
                Me.lblTotalCoin10Label.Visible = True
                Me.lblTotalCoin10.Visible = True
                Me.lblTotalCoin25Label.Visible = True
                Me.lblTotalCoin25.Visible = True
                Me.lblTotalCoin50Label.Visible = True
                Me.lblTotalCoin50.Visible = True
                Me.lblTotalCoin100Label.Visible = True
                Me.lblTotalCoin100.Visible = True
                Me.lblTotalCoinDetail.Visible = True
                Me.lblTotalCoinDetailLabel.Visible = True
                Me.lblManual.Visible = True
                Me.lblManualLabel.Visible = True

            Else

                ' Each caption is hidden together with its value, so no caption is left without
                ' its number on the page.
                Me.lblTotalCoin1Label.Visible = False
                Me.lblTotalCoin1.Visible = False
                Me.lblTotalCoin5Label.Visible = False
                Me.lblTotalCoin5.Visible = False
                Me.lblTotalCoin10Label.Visible = False
                Me.lblTotalCoin10.Visible = False
                Me.lblTotalCoin25Label.Visible = False
                Me.lblTotalCoin25.Visible = False
                Me.lblTotalCoin50Label.Visible = False
                Me.lblTotalCoin50.Visible = False
                Me.lblTotalCoin100Label.Visible = False
                Me.lblTotalCoin100.Visible = False
                Me.lblTotalCoinDetail.Visible = False
                Me.lblTotalCoinDetailLabel.Visible = False
                Me.lblManual.Visible = False
                Me.lblManualLabel.Visible = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern for the bill breakdown, independent of the coin switch; a caller can show bills
    ''' and hide coins, or the reverse.
    ''' </summary>
    Public Property DisplayCashDetails() As Boolean
        Get
            Return _DisplayCashDetails
        End Get
        Set(ByVal Value As Boolean)
            _DisplayCashDetails = Value

            ' Covers seven denominations (1, 2, 5, 10, 20, 50 and 100) as caption and value pairs,
            ' plus the cash detail pair, for 16 controls in all.
            If _DisplayCashDetails Then

                Me.lblTotal1Label.Visible = True
                Me.lblTotal1.Visible = True
                Me.lblTotal2Label.Visible = True
                Me.lblTotal2.Visible = True
                Me.lblTotal5Label.Visible = True
                Me.lblTotal5.Visible = True
                Me.lblTotal10Label.Visible = True
                Me.lblTotal10.Visible = True
                Me.lblTotal20Label.Visible = True
                Me.lblTotal20.Visible = True
                Me.lblTotal50Label.Visible = True
                Me.lblTotal50.Visible = True
                Me.lblTotal100Label.Visible = True
                Me.lblTotal100.Visible = True
                Me.lblTotalCashDetail.Visible = True
                Me.lblTotalCashDetailLabel.Visible = True
            Else

                Me.lblTotal1Label.Visible = False
                Me.lblTotal1.Visible = False
                Me.lblTotal2Label.Visible = False
                Me.lblTotal2.Visible = False
                Me.lblTotal5Label.Visible = False
                Me.lblTotal5.Visible = False
                Me.lblTotal10Label.Visible = False
                Me.lblTotal10.Visible = False
                Me.lblTotal20Label.Visible = False
                Me.lblTotal20.Visible = False
                Me.lblTotal50Label.Visible = False
                Me.lblTotal50.Visible = False
                Me.lblTotal100Label.Visible = False
                Me.lblTotal100.Visible = False
                Me.lblTotalCashDetail.Visible = False
                Me.lblTotalCashDetailLabel.Visible = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Switch for the item-count block by tender type: cash, check, money order, other and the
    ''' overall total.
    ''' </summary>
    Public Property MoneyRecepts() As Boolean
        Get
            Return _MoneyRecepts
        End Get
        Set(ByVal Value As Boolean)
            _MoneyRecepts = Value
            ' Tests Value rather than the stored field, which holds the same value after the line
            ' above. True shows five value labels and their five captions, and False hides all
            ' ten.
            If Value Then

                Me.lblCashItems.Visible = True
                Me.lblCheckItems.Visible = True
                Me.lblMoneyOrderItems.Visible = True
                Me.lblOtherItems.Visible = True
                Me.lblTotalItems.Visible = True
                Me.lblCashItemsLabel.Visible = True
                Me.lblCheckItemsLabel.Visible = True
                Me.lblMoneyOrderItemsLabel.Visible = True
                Me.lblOtherItemsLabel.Visible = True
                Me.lblTotalItemsLabel.Visible = True
            Else

                ' Only visibility changes here; the text already in these labels is left as it
                ' was, so switching back on shows whatever they held before.
                Me.lblCashItems.Visible = False
                Me.lblCheckItems.Visible = False
                Me.lblMoneyOrderItems.Visible = False
                Me.lblOtherItems.Visible = False
                Me.lblTotalItems.Visible = False
                Me.lblCashItemsLabel.Visible = False
                Me.lblCheckItemsLabel.Visible = False
                Me.lblMoneyOrderItemsLabel.Visible = False
                Me.lblOtherItemsLabel.Visible = False
                Me.lblTotalItemsLabel.Visible = False
            End If
        End Set
    End Property

End Class
