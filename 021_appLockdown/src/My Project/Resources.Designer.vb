Option Strict On
Option Explicit On

Namespace My.Resources

    'The strongly typed resource module of My Project/Resources.resx, in the form the resource
    'designer writes it. HideModuleName lets callers write both My.Resources.X and
    'My.Resources.Resources.X.
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("appLockdown.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property BoxIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BoxIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property BranchElementIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BranchElementIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CalendarIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("CalendarIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CopyIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("CopyIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CreditCardsIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("CreditCardsIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property CurrencyDollarIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("CurrencyDollarIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Dude3Icon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Dude3Icon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Export2Icon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Export2Icon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property FactoryIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("FactoryIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property FolderClosedIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("FolderClosedIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property IdCardIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("IdCardIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ImportIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ImportIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property KeyIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("KeyIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property LockIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("LockIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoneyEnvelopeIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("MoneyEnvelopeIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property MoneyIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("MoneyIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property NoteIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("NoteIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property NoteNewIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("NoteNewIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property NotePinnedIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("NotePinnedIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PaletteIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PaletteIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PencilIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PencilIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PrinterIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PrinterIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Product2Icon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Product2Icon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ProductIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ProductIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property RecycleIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("RecycleIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property TextBrailleIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("TextBrailleIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property TruckRedIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("TruckRedIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property WarningIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("WarningIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property WindowEditIcon() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("WindowEditIcon", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property WriteCheckspng() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WriteCheckspng", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _exit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_exit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _stop24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_stop24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addmult24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addmult24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property alarmclock24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("alarmclock24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_left_green24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_left_green24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_right_green24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_right_green24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property auction_hammer24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("auction_hammer24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property band_aid24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("band_aid24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book_open16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book_open16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book_open24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book_open24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_add24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_add24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_delete24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_delete24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property branch_element24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("branch_element24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property businessman24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("businessman24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calculator24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calculator24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property calendar24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("calendar24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cashier24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cashier24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("check24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkmult() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("checkmult", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chest() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chest", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chest_out24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chest_out24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property contract24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("contract24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cookies24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cookies24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copy24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copy24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property copy_ball() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("copy_ball", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property creditcards24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("creditcards24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cube_yellow16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cube_yellow16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cubes_yellow16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cubes_yellow16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property currency_dollar16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("currency_dollar16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property currency_dollar24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("currency_dollar24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cut() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cut", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property data_disk24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("data_disk24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property data_into24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("data_into24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete2_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete2_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disk_blue() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("disk_blue", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disks24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("disks24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_certificate24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_certificate24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_delete24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_delete24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_into24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_into24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_out24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_out24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_text16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_text16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("door24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door2_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("door2_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dude4_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dude4_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property earth24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("earth24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property export1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("export1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property factory24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("factory24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property first_aid_box48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("first_aid_box48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property forbidden24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("forbidden24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property garbage_empty_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("garbage_empty_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gauge16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gauge16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hand_money24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hand_money24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property hand_paper24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hand_paper24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help2_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help2_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property houses24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("houses24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property id_card24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("id_card24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property id_card_error24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("id_card_error24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property id_cards48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("id_cards48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property import1_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("import1_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property magic_wand24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("magic_wand24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mail() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mail", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minibus_white24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minibus_white24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money2_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money2_48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property money_envelope24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("money_envelope24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property moneybag_dollar24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("moneybag_dollar24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property monitor24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("monitor24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property note24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("note24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property note_add24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("note_add24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property note_edit24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("note_edit24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property note_money_envelope24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("note_money_envelope24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property note_new() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("note_new", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outbox_out24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("outbox_out24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property package48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("package48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property package_add24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("package_add24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property palette2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("palette2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pencil24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pencil24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preferences24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("preferences24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("printer24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer_error16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("printer_error16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property product24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("product24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property product2_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("product2_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property recycle24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("recycle24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property safe_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("safe_48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property safe_into24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("safe_into24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property scroll24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("scroll24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property scroll_delete24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("scroll_delete24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shoppingcart24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shoppingcart24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shoppingcart48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shoppingcart48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shoppingcartcredit24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shoppingcartcredit24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property star_yellow24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("star_yellow24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text_binary24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text_binary24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property up_down24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("up_down24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user1_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user1_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property users2_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("users2_48", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property users3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("users3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property users3_preferences() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("users3_preferences", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property view16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("view16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wallet_open24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wallet_open24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property workstation2_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("workstation2_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wrench24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wrench24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
