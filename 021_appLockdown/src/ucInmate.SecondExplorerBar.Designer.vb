Partial Class ucInmate
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInmate))
        Dim UltraExplorerBarGroup63 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UEBITransactPaymentPlan As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance421 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIRecieveMoney As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance422 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBITransactKioskEntry As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance423 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem18 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance424 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem23 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance425 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem24 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance426 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIDebitRelease As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance427 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem47 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance428 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem48 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance429 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem49 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance430 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem51 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance431 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIReopen As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance432 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIClose As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance433 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance434 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup51 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UEBICommonTasksViewTransaction As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance435 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBICommonTasksPrintTransaction As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance436 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem36 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance437 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBICommonTasksCrTran As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance438 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem42 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance439 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBICommonTasksPayments As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance440 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem14 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance441 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem20 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance442 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBICommonTasksRelease As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance443 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem44 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance444 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBICommonTasksReprintAgreement As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance445 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup52 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UEBIStoredCardStoreCard As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance446 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance447 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIMoveMoney As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance448 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance449 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup39 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UEBIReportsBalance As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance450 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBalanceDetail As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance451 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIUnpaidDebt As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance452 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance453 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance454 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance455 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup54 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UEBIDebtTasksViewDebt As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance456 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIPrintDebt As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance457 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIPayOffDebt As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance458 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIPayment As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance459 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIWriteOff As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance460 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBISendToTreasury As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance461 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIDebtLetter As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance462 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIWaive As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance463 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarGroup53 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UEBIBondTasksViewBond As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance464 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBondTasksPrintBond As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance465 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBondTasksPayOff As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance466 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBondTasksPayment As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance467 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBondTasksPayOutBond As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance468 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance469 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem22 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance470 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBondTasksForfietLocalBond As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance471 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBondTasksViewPayments As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance472 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UEBIBondTasksViewBondForm As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance473 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance474 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance475 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ucEBIStoredCardBondCCPay As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance476 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExplorerBarItem54 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup37 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem57 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem59 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem60 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem63 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem66 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem65 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem67 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem52 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem53 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem56 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem55 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem29 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup16 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup17 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarItem13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim Appearance470_1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance461_1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance462_1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance463_1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance464_1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        UEBITransactPaymentPlan.Key = "Plan Agreement Form"
        Appearance421.Image = CType(resources.GetObject("Appearance421.Image"), Object)
        UEBITransactPaymentPlan.Settings.AppearancesSmall.Appearance = Appearance421
        UEBITransactPaymentPlan.Text = "Payment Plan"
        UEBIRecieveMoney.Key = "Receive Money"
        Appearance422.Image = CType(resources.GetObject("Appearance422.Image"), Object)
        UEBIRecieveMoney.Settings.AppearancesSmall.Appearance = Appearance422
        UEBIRecieveMoney.Text = "Receive Money"
        UEBITransactKioskEntry.Key = "Kiosk Entry"
        Appearance423.Image = CType(resources.GetObject("Appearance423.Image"), Object)
        UEBITransactKioskEntry.Settings.AppearancesSmall.Appearance = Appearance423
        UEBITransactKioskEntry.Text = "Kiosk Entry"
        UEBITransactKioskEntry.Visible = False
        UltraExplorerBarItem18.Key = "Billing"
        Appearance424.Image = CType(resources.GetObject("Appearance424.Image"), Object)
        UltraExplorerBarItem18.Settings.AppearancesSmall.Appearance = Appearance424
        UltraExplorerBarItem18.Text = "Billing"
        UltraExplorerBarItem23.Key = "Combo Bill"
        Appearance425.Image = CType(resources.GetObject("Appearance425.Image"), Object)
        UltraExplorerBarItem23.Settings.AppearancesSmall.Appearance = Appearance425
        UltraExplorerBarItem23.Text = "Combo Bill"
        UltraExplorerBarItem24.Key = "Write Checks"
        Appearance426.Image = CType(resources.GetObject("Appearance426.Image"), Object)
        UltraExplorerBarItem24.Settings.AppearancesSmall.Appearance = Appearance426
        UltraExplorerBarItem24.Text = "Write Checks"
        UEBIDebitRelease.Key = "Debit Disburse"
        Appearance427.Image = CType(resources.GetObject("Appearance427.Image"), Object)
        UEBIDebitRelease.Settings.AppearancesSmall.Appearance = Appearance427
        UEBIDebitRelease.Text = "Debit Disburse"
        UltraExplorerBarItem47.Key = "Sell Crafts"
        Appearance428.Image = CType(resources.GetObject("Appearance428.Image"), Object)
        UltraExplorerBarItem47.Settings.AppearancesSmall.Appearance = Appearance428
        UltraExplorerBarItem47.Text = "Sell Crafts"
        UltraExplorerBarItem48.Key = "Savings Transfer"
        Appearance429.Image = CType(resources.GetObject("Appearance429.Image"), Object)
        UltraExplorerBarItem48.Settings.AppearancesSmall.Appearance = Appearance429
        UltraExplorerBarItem48.Text = "Savings "
        UltraExplorerBarItem49.Key = "Release"
        Appearance430.Image = CType(resources.GetObject("Appearance430.Image"), Object)
        UltraExplorerBarItem49.Settings.AppearancesSmall.Appearance = Appearance430
        UltraExplorerBarItem49.Text = "Release"
        UltraExplorerBarItem51.Key = "PreRelease"
        Appearance431.Image = CType(resources.GetObject("Appearance431.Image"), Object)
        UltraExplorerBarItem51.Settings.AppearancesSmall.Appearance = Appearance431
        UltraExplorerBarItem51.Text = "Pre-Release"
        UEBIReopen.Key = "Reopen"
        Appearance432.Image = CType(resources.GetObject("Appearance432.Image"), Object)
        UEBIReopen.Settings.AppearancesSmall.Appearance = Appearance432
        UEBIReopen.Text = "Reopen"
        UEBIReopen.Visible = False
        UEBIClose.Key = "Close"
        Appearance433.Image = CType(resources.GetObject("Appearance433.Image"), Object)
        UEBIClose.Settings.AppearancesSmall.Appearance = Appearance433
        UEBIClose.Text = "Close"
        UEBIClose.Visible = False
        UltraExplorerBarGroup63.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UEBITransactPaymentPlan, UEBIRecieveMoney, UEBITransactKioskEntry, UltraExplorerBarItem18, UltraExplorerBarItem23, UltraExplorerBarItem24, UEBIDebitRelease, UltraExplorerBarItem47, UltraExplorerBarItem48, UltraExplorerBarItem49, UltraExplorerBarItem51, UEBIReopen, UEBIClose})
        UltraExplorerBarGroup63.Key = "Transactions"
        Appearance434.Image = CType(resources.GetObject("Appearance434.Image"), Object)
        UltraExplorerBarGroup63.Settings.AppearancesLarge.HeaderAppearance = Appearance434
        UltraExplorerBarGroup63.Text = "Transactions"
        UEBICommonTasksViewTransaction.Key = "ViewTransaction"
        Appearance435.Image = CType(resources.GetObject("Appearance435.Image"), Object)
        UEBICommonTasksViewTransaction.Settings.AppearancesSmall.Appearance = Appearance435
        UEBICommonTasksViewTransaction.Text = "View"
        UEBICommonTasksPrintTransaction.Key = "PrintTransaction"
        Appearance436.Image = CType(resources.GetObject("Appearance436.Image"), Object)
        UEBICommonTasksPrintTransaction.Settings.AppearancesSmall.Appearance = Appearance436
        UEBICommonTasksPrintTransaction.Text = "Print"
        UltraExplorerBarItem36.Key = "Window Receipt"
        Appearance437.Image = CType(resources.GetObject("Appearance437.Image"), Object)
        UltraExplorerBarItem36.Settings.AppearancesSmall.Appearance = Appearance437
        UltraExplorerBarItem36.Text = "Window Receipt"
        UltraExplorerBarItem36.Visible = False
        UEBICommonTasksCrTran.Key = "CreditTransaction"
        Appearance438.Image = CType(resources.GetObject("Appearance438.Image"), Object)
        UEBICommonTasksCrTran.Settings.AppearancesSmall.Appearance = Appearance438
        UEBICommonTasksCrTran.Text = "Credit"
        UEBICommonTasksCrTran.Visible = False
        UltraExplorerBarItem42.Key = "FixTransaction"
        Appearance439.Image = CType(resources.GetObject("Appearance439.Image"), Object)
        UltraExplorerBarItem42.Settings.AppearancesSmall.Appearance = Appearance439
        UltraExplorerBarItem42.Text = "Fix"
        UEBICommonTasksPayments.Key = "Payments"
        Appearance440.Image = CType(resources.GetObject("Appearance440.Image"), Object)
        UEBICommonTasksPayments.Settings.AppearancesSmall.Appearance = Appearance440
        UEBICommonTasksPayments.Text = "Payments"
        UltraExplorerBarItem14.Key = "ExportDebt"
        Appearance441.Image = CType(resources.GetObject("Appearance441.Image"), Object)
        UltraExplorerBarItem14.Settings.AppearancesSmall.Appearance = Appearance441
        UltraExplorerBarItem14.Text = "Export Debt"
        UltraExplorerBarItem14.Visible = False
        UltraExplorerBarItem20.Key = "Export Deposit"
        Appearance442.Image = CType(resources.GetObject("Appearance442.Image"), Object)
        UltraExplorerBarItem20.Settings.AppearancesSmall.Appearance = Appearance442
        UltraExplorerBarItem20.Text = "Export Deposit"
        UEBICommonTasksRelease.Key = "Release Hold"
        Appearance443.Image = CType(resources.GetObject("Appearance443.Image"), Object)
        UEBICommonTasksRelease.Settings.AppearancesSmall.Appearance = Appearance443
        UEBICommonTasksRelease.Text = "Release Hold"
        UltraExplorerBarItem44.Key = "Pay Stub"
        Appearance444.Image = CType(resources.GetObject("Appearance444.Image"), Object)
        UltraExplorerBarItem44.Settings.AppearancesSmall.Appearance = Appearance444
        UltraExplorerBarItem44.Text = "Pay Stub"
        UEBICommonTasksReprintAgreement.Key = "Reprint Agreement"
        Appearance445.Image = CType(resources.GetObject("Appearance445.Image"), Object)
        UEBICommonTasksReprintAgreement.Settings.AppearancesSmall.Appearance = Appearance445
        UEBICommonTasksReprintAgreement.Text = "Reprint Agreement"
        UEBICommonTasksReprintAgreement.Visible = False
        UltraExplorerBarGroup51.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UEBICommonTasksViewTransaction, UEBICommonTasksPrintTransaction, UltraExplorerBarItem36, UEBICommonTasksCrTran, UltraExplorerBarItem42, UEBICommonTasksPayments, UltraExplorerBarItem14, UltraExplorerBarItem20, UEBICommonTasksRelease, UltraExplorerBarItem44, UEBICommonTasksReprintAgreement})
        UltraExplorerBarGroup51.Key = "Common Tasks"
        UltraExplorerBarGroup51.Text = "Common Tasks"
        UltraExplorerBarGroup51.Visible = False
        UltraExplorerBarGroup52.Expanded = False
        UEBIStoredCardStoreCard.Key = "Store Card"
        Appearance446.Image = CType(resources.GetObject("Appearance446.Image"), Object)
        UEBIStoredCardStoreCard.Settings.AppearancesSmall.ActiveAppearance = Appearance446
        Appearance447.Image = CType(resources.GetObject("Appearance447.Image"), Object)
        UEBIStoredCardStoreCard.Settings.AppearancesSmall.Appearance = Appearance447
        UEBIStoredCardStoreCard.Text = "Store Card"
        UEBIMoveMoney.Key = "MoveMoney"
        Appearance448.Image = CType(resources.GetObject("Appearance448.Image"), Object)
        UEBIMoveMoney.Settings.AppearancesSmall.ActiveAppearance = Appearance448
        Appearance449.Image = CType(resources.GetObject("Appearance449.Image"), Object)
        UEBIMoveMoney.Settings.AppearancesSmall.Appearance = Appearance449
        UEBIMoveMoney.Text = "Move Money"
        UltraExplorerBarGroup52.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UEBIStoredCardStoreCard, UEBIMoveMoney})
        UltraExplorerBarGroup52.Key = "WR Debit Card"
        UltraExplorerBarGroup52.Text = "WR Debit Card"
        UEBIReportsBalance.Key = "Balance"
        Appearance450.Image = CType(resources.GetObject("Appearance450.Image"), Object)
        UEBIReportsBalance.Settings.AppearancesSmall.Appearance = Appearance450
        UEBIReportsBalance.Text = "Balance"
        UEBIBalanceDetail.Key = "Balance Detail"
        Appearance451.Image = CType(resources.GetObject("Appearance451.Image"), Object)
        UEBIBalanceDetail.Settings.AppearancesSmall.Appearance = Appearance451
        UEBIBalanceDetail.Settings.MaxLines = 1
        UEBIBalanceDetail.Text = "Balance Details"
        UEBIUnpaidDebt.Key = "Unpaid Debt"
        Appearance452.Image = CType(resources.GetObject("Appearance452.Image"), Object)
        UEBIUnpaidDebt.Settings.AppearancesSmall.Appearance = Appearance452
        UEBIUnpaidDebt.Text = "Unpaid Debt"
        UltraExplorerBarItem7.Key = "Merge History"
        Appearance453.Image = CType(resources.GetObject("Appearance453.Image"), Object)
        UltraExplorerBarItem7.Settings.AppearancesSmall.Appearance = Appearance453
        UltraExplorerBarItem7.Text = "Merge History"
        UltraExplorerBarItem4.Key = "Print Phone Pin"
        Appearance454.Image = CType(resources.GetObject("Appearance454.Image"), Object)
        UltraExplorerBarItem4.Settings.AppearancesSmall.Appearance = Appearance454
        UltraExplorerBarItem4.Text = "Print Phone Pin"
        UltraExplorerBarGroup39.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UEBIReportsBalance, UEBIBalanceDetail, UEBIUnpaidDebt, UltraExplorerBarItem7, UltraExplorerBarItem4})
        UltraExplorerBarGroup39.Key = "Reports"
        Appearance455.Image = CType(resources.GetObject("Appearance455.Image"), Object)
        UltraExplorerBarGroup39.Settings.AppearancesLarge.HeaderAppearance = Appearance455
        UltraExplorerBarGroup39.Text = "Reports"
        UEBIDebtTasksViewDebt.Key = "View Debt"
        Appearance456.Image = CType(resources.GetObject("Appearance456.Image"), Object)
        UEBIDebtTasksViewDebt.Settings.AppearancesSmall.Appearance = Appearance456
        UEBIDebtTasksViewDebt.Text = "View"
        UEBIPrintDebt.Key = "Print Debt"
        Appearance457.Image = CType(resources.GetObject("Appearance457.Image"), Object)
        UEBIPrintDebt.Settings.AppearancesSmall.Appearance = Appearance457
        UEBIPrintDebt.Text = "Print"
        UEBIPayOffDebt.Key = "Pay Off"
        Appearance458.Image = CType(resources.GetObject("Appearance458.Image"), Object)
        UEBIPayOffDebt.Settings.AppearancesSmall.Appearance = Appearance458
        UEBIPayOffDebt.Text = "Pay Off"
        UEBIPayment.Key = "Payment"
        Appearance459.Image = CType(resources.GetObject("Appearance459.Image"), Object)
        UEBIPayment.Settings.AppearancesSmall.Appearance = Appearance459
        UEBIPayment.Text = "Payment"
        UEBIWriteOff.Key = "Writeoff"
        Appearance460.Image = CType(resources.GetObject("Appearance460.Image"), Object)
        UEBIWriteOff.Settings.AppearancesSmall.Appearance = Appearance460
        UEBIWriteOff.Text = "Write-off"
        UEBISendToTreasury.Key = "SendToCollection"
        Appearance461.Image = CType(resources.GetObject("Appearance461.Image"), Object)
        UEBISendToTreasury.Settings.AppearancesSmall.Appearance = Appearance461
        UEBISendToTreasury.Settings.MaxLines = 2
        UEBISendToTreasury.Text = "Send to Collection"
        UEBIDebtLetter.Key = "Debt Letter"
        Appearance462.Image = CType(resources.GetObject("Appearance462.Image"), Object)
        UEBIDebtLetter.Settings.AppearancesSmall.Appearance = Appearance462
        UEBIDebtLetter.Text = "Debt Letter"
        UEBIWaive.Key = "Waive"
        Appearance463.Image = CType(resources.GetObject("Appearance463.Image"), Object)
        UEBIWaive.Settings.AppearancesSmall.Appearance = Appearance463
        UEBIWaive.Text = "Waive"
        UltraExplorerBarGroup54.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UEBIDebtTasksViewDebt, UEBIPrintDebt, UEBIPayOffDebt, UEBIPayment, UEBIWriteOff, UEBISendToTreasury, UEBIDebtLetter, UEBIWaive})
        UltraExplorerBarGroup54.Key = "Debt Tasks"
        UltraExplorerBarGroup54.Text = "Debt Tasks"
        UltraExplorerBarGroup54.Visible = False
        UEBIBondTasksViewBond.Key = "View Bond"
        Appearance464.Image = CType(resources.GetObject("Appearance464.Image"), Object)
        UEBIBondTasksViewBond.Settings.AppearancesSmall.Appearance = Appearance464
        UEBIBondTasksViewBond.Text = "View"
        UEBIBondTasksViewBond.Visible = False
        UEBIBondTasksPrintBond.Key = "Print Bond"
        Appearance465.Image = CType(resources.GetObject("Appearance465.Image"), Object)
        UEBIBondTasksPrintBond.Settings.AppearancesSmall.Appearance = Appearance465
        UEBIBondTasksPrintBond.Text = "Print"
        UEBIBondTasksPrintBond.Visible = False
        UEBIBondTasksPayOff.Key = "Pay Off Bond"
        Appearance466.Image = CType(resources.GetObject("Appearance466.Image"), Object)
        UEBIBondTasksPayOff.Settings.AppearancesSmall.Appearance = Appearance466
        UEBIBondTasksPayOff.Text = "Pay Off"
        UEBIBondTasksPayment.Key = "Bond Payment"
        Appearance467.Image = CType(resources.GetObject("Appearance467.Image"), Object)
        UEBIBondTasksPayment.Settings.AppearancesSmall.Appearance = Appearance467
        UEBIBondTasksPayment.Text = "Payment"
        UEBIBondTasksPayOutBond.Key = "Bond Payment Kisok"
        Appearance468.Image = CType(resources.GetObject("Appearance468.Image"), Object)
        UEBIBondTasksPayOutBond.Settings.AppearancesSmall.Appearance = Appearance468
        UEBIBondTasksPayOutBond.Text = "Kiosk Entry"
        UltraExplorerBarItem2.Key = "Bondsman Pay"
        Appearance469.Image = CType(resources.GetObject("Appearance469.Image"), Object)
        UltraExplorerBarItem2.Settings.AppearancesSmall.Appearance = Appearance469
        UltraExplorerBarItem2.Text = "Bondsman Pay"
        UltraExplorerBarItem22.Key = "Cancel Bond"
        Appearance470.Image = CType(resources.GetObject("Appearance470.Image"), Object)
        UltraExplorerBarItem22.Settings.AppearancesSmall.Appearance = Appearance470
        UltraExplorerBarItem22.Text = "Cancel"
        UEBIBondTasksForfietLocalBond.Key = "Refund"
        Appearance471.Image = CType(resources.GetObject("Appearance471.Image"), Object)
        UEBIBondTasksForfietLocalBond.Settings.AppearancesSmall.Appearance = Appearance471
        UEBIBondTasksForfietLocalBond.Text = "Refund"
        UEBIBondTasksForfietLocalBond.Visible = False
        UEBIBondTasksViewPayments.Key = "Forfeit"
        Appearance472.Image = CType(resources.GetObject("Appearance472.Image"), Object)
        UEBIBondTasksViewPayments.Settings.AppearancesSmall.Appearance = Appearance472
        UEBIBondTasksViewPayments.Text = "Forfeit"
        UEBIBondTasksViewBondForm.Key = "View Payments"
        Appearance473.Image = CType(resources.GetObject("Appearance473.Image"), Object)
        UEBIBondTasksViewBondForm.Settings.AppearancesSmall.Appearance = Appearance473
        UEBIBondTasksViewBondForm.Text = "View Payments"
        UltraExplorerBarItem6.Key = "View Form"
        Appearance474.Image = CType(resources.GetObject("Appearance474.Image"), Object)
        UltraExplorerBarItem6.Settings.AppearancesSmall.Appearance = Appearance474
        UltraExplorerBarItem6.Text = "View Form"
        UltraExplorerBarItem5.Key = "View Refund/Forfeit"
        Appearance475.Image = CType(resources.GetObject("Appearance475.Image"), Object)
        UltraExplorerBarItem5.Settings.AppearancesSmall.Appearance = Appearance475
        UltraExplorerBarItem5.Text = "View Refund/Forfeit"
        ucEBIStoredCardBondCCPay.Key = "View CR203"
        Appearance476.Image = CType(resources.GetObject("Appearance476.Image"), Object)
        ucEBIStoredCardBondCCPay.Settings.AppearancesSmall.Appearance = Appearance476
        ucEBIStoredCardBondCCPay.Text = "View CR203"
        UltraExplorerBarItem54.Key = "BondCCPay"
        UltraExplorerBarItem54.Text = "Pay with Stored Card"
        UltraExplorerBarGroup53.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UEBIBondTasksViewBond, UEBIBondTasksPrintBond, UEBIBondTasksPayOff, UEBIBondTasksPayment, UEBIBondTasksPayOutBond, UltraExplorerBarItem2, UltraExplorerBarItem22, UEBIBondTasksForfietLocalBond, UEBIBondTasksViewPayments, UEBIBondTasksViewBondForm, UltraExplorerBarItem6, UltraExplorerBarItem5, ucEBIStoredCardBondCCPay, UltraExplorerBarItem54})
        UltraExplorerBarGroup53.Key = "Bond Tasks"
        UltraExplorerBarGroup53.Text = "Bond Tasks"
        UltraExplorerBarItem57.Key = "ViewActiveProperty"
        UltraExplorerBarItem57.Text = "View Active"
        UltraExplorerBarItem59.Key = "ViewPropertyReceipt"
        UltraExplorerBarItem59.Text = "View Rcpt"
        UltraExplorerBarItem60.Key = "PrintPropertyReceipt"
        UltraExplorerBarItem60.Text = "Print Rcpt"
        UltraExplorerBarItem63.Key = "SignProperty"
        UltraExplorerBarItem63.Text = "Sign"
        UltraExplorerBarItem66.Key = "PropertyTransferIn"
        UltraExplorerBarItem66.Text = "Transfer In"
        UltraExplorerBarItem65.Key = "ReleaseProperty"
        UltraExplorerBarItem65.Text = "Release"
        UltraExplorerBarItem67.Key = "RetireProperty"
        UltraExplorerBarItem67.Text = "Retire"
        UltraExplorerBarItem52.Key = "ActivateProperty"
        UltraExplorerBarItem52.Text = "Fix"
        UltraExplorerBarItem53.Key = "UnassignProperty"
        UltraExplorerBarItem53.Text = "Fix"
        UltraExplorerBarItem56.Key = "Store Credit Card"
        UltraExplorerBarItem56.Text = "Store Credit Card"
        UltraExplorerBarItem55.Key = "Assign Smart Card"
        UltraExplorerBarItem55.Text = "Assign Smart Card"
        UltraExplorerBarItem29.Key = "Remove Smart Card"
        UltraExplorerBarItem29.Text = "Remove Smart Card"
        UltraExplorerBarGroup37.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem57, UltraExplorerBarItem59, UltraExplorerBarItem60, UltraExplorerBarItem63, UltraExplorerBarItem66, UltraExplorerBarItem65, UltraExplorerBarItem67, UltraExplorerBarItem52, UltraExplorerBarItem53, UltraExplorerBarItem56, UltraExplorerBarItem55, UltraExplorerBarItem29})
        UltraExplorerBarGroup37.Key = "Property Tasks"
        UltraExplorerBarGroup37.Text = "Property Tasks"
        UltraExplorerBarGroup37.Visible = False
        UltraExplorerBarGroup16.Expanded = False
        UltraExplorerBarItem3.Key = "NewJob"
        UltraExplorerBarItem3.Text = "New Job"
        UltraExplorerBarGroup16.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem3})
        UltraExplorerBarGroup16.Key = "Job Tasks"
        UltraExplorerBarGroup16.Text = "Job Tasks"
        UltraExplorerBarGroup16.Visible = False
        UltraExplorerBarItem8.Key = "TRIPCertLetter"
        UltraExplorerBarItem8.Text = "Certification Letter"
        UltraExplorerBarItem9.Key = "MarkToCertify"
        UltraExplorerBarItem9.Text = "Mark for Certification"
        UltraExplorerBarItem11.Key = "CertifyTRIPDebt"
        UltraExplorerBarItem11.Text = "Certify Debt"
        UltraExplorerBarItem13.Key = "UncertifyDebt"
        UltraExplorerBarItem13.Text = "Uncertify Debt"
        UltraExplorerBarGroup17.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem11, UltraExplorerBarItem13})
        UltraExplorerBarGroup17.Key = "TRIP Tasks"
        UltraExplorerBarGroup17.Text = "TRIP Tasks"
        UltraExplorerBarGroup17.Visible = False
        Me.UltraExplorerBar2.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup63, UltraExplorerBarGroup51, UltraExplorerBarGroup52, UltraExplorerBarGroup39, UltraExplorerBarGroup54, UltraExplorerBarGroup53, UltraExplorerBarGroup37, UltraExplorerBarGroup16, UltraExplorerBarGroup17})
        Me.UltraExplorerBar2.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar2.GroupSettings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar2.GroupSettings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar2.GroupSettings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
        Appearance470_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance470_1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance470_1.BorderColor = System.Drawing.Color.White
        Me.UltraExplorerBar2.GroupSettings.AppearancesSmall.Appearance = Appearance470_1
        Appearance461_1.BackColor = System.Drawing.Color.White
        Appearance461_1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(240, Byte), Integer))
        Appearance461_1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance461_1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance461_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar2.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance461_1
        Appearance462_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar2.GroupSettings.AppearancesSmall.HeaderHotTrackAppearance = Appearance462_1
        Me.UltraExplorerBar2.GroupSettings.BorderStyleItemArea = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraExplorerBar2.GroupSpacing = 35
        Me.UltraExplorerBar2.ImageSizeLarge = New System.Drawing.Size(HighResPosOffset2, HighResPosOffset2)
        Me.UltraExplorerBar2.ImageSizeSmall = New System.Drawing.Size(HighResPosOffset1, HighResPosOffset1)
        Appearance463_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Appearance463_1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance463_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.UltraExplorerBar2.ItemSettings.AppearancesSmall.Appearance = Appearance463_1
        Appearance464_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraExplorerBar2.ItemSettings.AppearancesSmall.HotTrackAppearance = Appearance464_1
        Me.UltraExplorerBar2.ItemSettings.MaxLines = 2
        Me.UltraExplorerBar2.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar2.Margins.Left = 12
        Me.UltraExplorerBar2.Margins.Right = 12
        Me.UltraExplorerBar2.Name = "UltraExplorerBar2"
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        UltraScrollBarLook1.Appearance = Appearance8
        Me.UltraExplorerBar2.ScrollBarLook = UltraScrollBarLook1
        Me.UltraExplorerBar2.ShowDefaultContextMenu = False
        Me.UltraExplorerBar2.Size = New System.Drawing.Size(184, 510)
        Me.UltraExplorerBar2.StateButtonCheckStyle = Infragistics.Win.UltraWinExplorerBar.StateButtonCheckStyle.CheckBox
        Me.UltraExplorerBar2.TabIndex = 14
        Me.UltraExplorerBar2.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar2.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.XPExplorerBar
        Me.EPError.ContainerControl = Me
        Me.EPError.Icon = CType(resources.GetObject("EPError.Icon"), System.Drawing.Icon)
        Me.EPWarning.ContainerControl = Me
        Me.EPWarning.Icon = CType(resources.GetObject("EPWarning.Icon"), System.Drawing.Icon)
        Me.DsResidentProperty1.DataSetName = "dsResidentProperty"
        Me.DsResidentProperty1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsResidentProperty1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.Controls.Add(Me.ucInmate_Fill_Panel)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ucInmate"
        Me.Size = New System.Drawing.Size(1080, 508)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.txtBillingCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEMType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDistrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJurisdiction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEMOfficer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEMType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDistrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJurisdiction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEMOfficer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDOCNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOPUSID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReleaseDisposition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeldFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSecondAdmitKit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFederalID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDriversLicense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLocation1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPayForStay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEthnic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmPrivilegeLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdmitKit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmIntakeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIntakeComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcAccountFind1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSurname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.gridDebt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.picUnpaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridBonds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl12.ResumeLayout(False)
        CType(Me.UltraGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.gridPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl11.ResumeLayout(False)
        CType(Me.gridHolds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl9.ResumeLayout(False)
        CType(Me.gridProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.dtRestrictionRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmManualAssignDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl10.ResumeLayout(False)
        CType(Me.gridJobs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nmMonthsOfPrisonerAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCertificateOfAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAverageBalanceUseDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentAvgBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRestrictionHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllTripsDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRetiredProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReturnedProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTripDebtReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPinHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSimpleMainBalanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSimpleBalanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebitCardReleases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceDetailsSavings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceiptsWithGiftCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkSignOuts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPropertyIntake, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReleasedProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkResidentProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPropertyLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIndividualProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMainBalanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtWriteoff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDebtLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIDHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHousingHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProductSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMoneyReceipts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnpaidDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllDebt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalanceDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMainBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ucInmate_Fill_Panel.ResumeLayout(False)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExplorerBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EPError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EPWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsResidentProperty1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
