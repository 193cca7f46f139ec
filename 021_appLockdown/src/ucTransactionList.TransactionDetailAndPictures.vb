' Fills the detail panel for the transaction selected in gridTransactions and, for kiosk cash
' drawers, loads a face picture and a license picture either from a folder or from the Lockdown
' transfer web service. UpdateTransDisplay hides every detail control, fills labels from the
' transaction, its invoices, void records, detail row, user and cash drawer, and then picks the
' picture source. On the web-service path, _TransactionPictureCache is keyed by preview file name,
' and thread-pool workers check the picture sizes, download the pictures in chunks, and pass each
' UI change back through Invoke wrappers. On the folder path, _FacePicture and _LicensePicture are
' set before a worker is queued that reads them. The more-information label switches between a
' compact view and an extended view through _bMoreInfo, and clicking a picture opens a larger
' viewer.
Imports libLockdown
Imports libLockdown.Globals
Imports libLockdown.LockdownTransfer
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports System.ComponentModel

Partial Class ucTransactionList
    Inherits UserControl

    ''' <summary>
    ''' Everything is hidden first and _bMoreInfo is reset so that the panel always starts in the
    ''' compact view. Only the compact set of controls is shown again below. Any exception ends the
    ''' method silently, leaving whatever was already set, for example when Transactions.Find or the
    ''' user lookup returns nothing.
    ''' </summary>
    Private Sub UpdateTransDisplay()
        Try
            lblMoreInformation.Visible = False
            txtReceiptBack.Visible = False
            lblReceiptLabel.Visible = False
            lblReceiptNumber.Visible = False
            txtOrigNotes.Visible = False
            lblUserLabel.Visible = False
            lblUserName.Visible = False
            lblCommentLabel.Visible = False
            lblDepositor.Visible = False
            lblDepositorLabel.Visible = False
            lblCashDrawer.Visible = False
            lblCashDrawerLabel.Visible = False
            lblFullDate.Visible = False
            lblFullDateLabel.Visible = False
            lblTransferred.Visible = False
            lblTransferredLabel.Visible = False
            txtVoidComment.Visible = False
            lblVoidCommentLabel.Visible = False
            _bMoreInfo = False


            ' Only the first selected row is used. With no selection, the Else branch selects the
            ' first grid row instead, if there is one.
            If gridTransactions.Selected.Rows.Count > 0 Then
                lblMoreInformation.Visible = True
                txtReceiptBack.Visible = True
                lblReceiptLabel.Visible = True
                lblReceiptNumber.Visible = True
                lblReceiptNumber.Text = gridTransactions.Selected.Rows(0).Cells("TransactionID").Value
                lblCommentLabel.Visible = True
                txtOrigNotes.Visible = True
                lblUserLabel.Visible = True
                lblUserName.Visible = True
                Dim t As Transaction = Transactions.Find(gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)

                ' for the cash management screen (or anywhere else a selected entity is used),
                ' don't take into account the  current account that the attendant is viewing. 
                If _DisplayEntity Is Nothing Then
                    txtOrigNotes.Text = t.DisplayComment(0)
                Else
                    txtOrigNotes.Text = t.DisplayComment(_DisplayEntity.EntityID)
                End If

                ' InvoiceList is searched with the ByTransactionID option but is given
                ' t.InvoiceID. The suffix is appended once at most because the loop exits at the
                ' first vending invoice.
                Dim invoices As New InvoiceList()
                ' Get the list of invoices applied to transactions to see if it is a vending machine purchase and change
                ' the display comment if it is.
                invoices.DBFind(InvoiceList.DBFindEnum.ByTransactionID, t.InvoiceID)
                If Not invoices Is Nothing Then
                    For Each inv As Invoice In invoices
                        If inv.IsVending Then
                            txtOrigNotes.Text &= " Vending Machine Purchase"
                            Exit For
                        End If
                    Next
                End If

                ' txtVoidComment should contain the date voided as the first line.  DateVoided comes from the Transactions table.
                txtVoidComment.Text = CType(t.DateVoided, String) & vbNewLine
                ' All the rest of the comments will come from the Z670 table
                If t.IsVoided Then
                    ' For a voided transaction, each void record found for it adds its non-empty
                    ' CommentOrig on a new line after the date line. A void with comment "wrong
                    ' amount" therefore gives two lines: the void date, then "wrong amount".
                    Dim tList As New TransactionList()
                    Dim tMatch As New Transaction()

                    tList.DBFind(True, TransactionList.DBFindEnum.VoidsForTransaction, t.TransactionID)

                    If Not tList Is Nothing Then
                        ' There should only be one, so there should be no loop here.
                        For Each tMatch In tList
                            If tMatch.CommentOrig.Length > 0 Then txtVoidComment.Text &= tMatch.CommentOrig & vbNewLine
                        Next
                    End If
                Else
                    ' Clearing the text, rather than leaving the date line, is what makes
                    ' lblMoreInformation_MouseDown treat a non-voided transaction as having no
                    ' void comment and show the original notes instead.
                    txtVoidComment.Text = ""
                End If

                ' The detail comes from the in-memory Transactions.Details list, matched on the
                ' grid row's TransactionID.
                Dim detail As TransactionDetail = Transactions.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, gridTransactions.Selected.Rows(0).Cells("TransactionID").Value)

                If detail IsNot Nothing Then
                    ' Either part being non-empty is enough, so a name with no address shows as
                    ' the name followed by ", ". Empty text here later keeps the depositor hidden
                    ' and the receipt and user labels shown.
                    If detail.DepositorName.Length > 0 OrElse detail.DepositorAddress.Length > 0 Then
                        lblDepositor.Text = detail.DepositorName & ", " & detail.DepositorAddress
                    Else
                        lblDepositor.Text = ""
                    End If
                Else
                    lblDepositor.Text = ""
                End If

                ' Date
                lblFullDate.Text = CType(t.DateWritten, String)

                ' No need to check pending as ATM's can never pend. 
                If t.TransferID > 0 Then
                    ' A zero or negative TransferID leaves the text empty. That keeps the label
                    ' hidden in the extended view, so lblTransferred_MouseDown only parses a real
                    ' number.
                    lblTransferred.Text = CType(t.TransferID, String)
                Else
                    lblTransferred.Text = ""
                End If

                ' User is stored for checks
                Dim u As New UserList()
                ' The user is matched on the grid's UserID cell, and the first match supplies
                ' lblUserName at the end of the method.
                u.DBFind(UserList.DBFindEnum.ByUserID, gridTransactions.Selected.Rows(0).Cells("UserID").Value)

                ' The cash drawer comes from the global cache. It decides both whether pictures
                ' apply and what drawer name is shown.
                Dim cdList As CashDrawer = GlobalSettings.CashDrawerCache.Find(CashDrawerList.FindEnum.ByID, t.CashDrawerID)

                ' Pictures load only for kiosk drawers. The ATMTransactionPictureWS option selects
                ' the web service; otherwise the folder is used, but only when
                ' TransactionPicturePath is set.
                If Not IsNothing(cdList) AndAlso cdList.IsKiosk Then
                    If GlobalSettings.UserOptions.ATMTransactionPictureWS Then
                        ' _WS is created once on first need and then shared with the thread-pool
                        ' workers that download pictures.
                        If _WS Is Nothing Then
                            _WS = libLockdown.ServiceWrappers.GetLockdownTransfer
                        End If
                        LoadTransactionPicturesWS(t)
                    Else
                        If Not GlobalSettings.UserOptions.TransactionPicturePath = "" Then
                            LoadTransactionPictures(t)
                        End If
                    End If

                Else
                    ' Disabling as well as hiding matters because the second press of
                    ' lblMoreInformation shows again only the picture boxes that are enabled.
                    FaceBox.Hide()
                    FaceBox.Enabled = False
                    IDBox.Hide()
                    IDBox.Enabled = False
                End If

                If Not IsNothing(cdList) Then
                    lblCashDrawer.Text = cdList.Name
                Else
                    lblCashDrawer.Text = ""
                End If

                ' Set up user information.
                lblUserName.Text = u(0).DisplayName
            Else
                ' The row count is used as a Boolean, so any non-zero count selects the first row.
                If gridTransactions.Rows.Count Then
                    gridTransactions.Rows(0).Selected = True
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread queued by LoadTransactionPictures, so each picture box load is
    ''' sent to the UI thread with Invoke when required. The parameter is Object to match the
    ''' thread-pool callback.
    ''' </summary>
    Private Sub LoadTransactionPicturesHelper(Trans As Object)
        Dim t As Transaction
        t = CType(Trans, Transaction)

        If FaceBox.InvokeRequired Then
            FaceBox.Invoke(New LoadTransactionPicturesFaceBoxDelegate(AddressOf LoadTransactionPicturesFaceBox), FaceBox, t)
        Else
            LoadTransactionPicturesFaceBox(FaceBox, t)
        End If

        If IDBox.InvokeRequired Then
            IDBox.Invoke(New LoadTransactionPicturesIDBoxDelegate(AddressOf LoadTransactionPicturesIDBox), IDBox, t)
        Else
            LoadTransactionPicturesIDBox(IDBox, t)
        End If
    End Sub

    ''' <summary>
    ''' Preview names are the GUID in standard format plus "_Face_Preview.jpg" or
    ''' "_License_Preview.jpg". Adding them with a Nothing value marks the transaction as tried.
    ''' Only when both names are new is the service queried. On a later selection, only streams that
    ''' were stored are shown again, so a picture that came back empty is not requested a second
    ''' time.
    ''' </summary>
    Private Sub LoadTransactionPicturesWS(Trans As Transaction)
        Dim FaceFileName As String = (New Guid(Trans.GUIDReference)).ToString & "_Face_Preview.jpg"
        Dim IDFileName As String = (New Guid(Trans.GUIDReference)).ToString & "_License_Preview.jpg"
        Dim FaceAdded As Boolean = _TransactionPictureCache.TryAdd(FaceFileName, Nothing)
        Dim IDAdded As Boolean = _TransactionPictureCache.TryAdd(IDFileName, Nothing)

        If FaceAdded AndAlso IDAdded Then
            'get pictures if they exist
            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf StartImageLoadingIfExists, Trans)
        Else
            'there is no value in trying to access WS if the pictures have been tried before
            If Not FaceAdded AndAlso _TransactionPictureCache.ContainsKey(FaceFileName) AndAlso _TransactionPictureCache(FaceFileName) IsNot Nothing Then
                DisplayImageThreadsafe(FaceBox, _TransactionPictureCache(FaceFileName), Trans)
            End If
            If Not IDAdded AndAlso _TransactionPictureCache.ContainsKey(IDFileName) AndAlso _TransactionPictureCache(IDFileName) IsNot Nothing Then
                DisplayImageThreadsafe(IDBox, _TransactionPictureCache(IDFileName), Trans)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread. It asks the service for both preview sizes, then queues
    ''' separate workers so the face and license pictures download in parallel. Any failure,
    ''' including the service call itself, is logged and both boxes are hidden through the
    ''' thread-safe wrapper.
    ''' </summary>
    Private Sub StartImageLoadingIfExists(Trans As Transaction)
        Try

            Dim Sizes As ILockdownTransferwsTransactionPictureSizesResponse

            Sizes = _WS.CheckForTransactionPicturePreviews(New Guid(Trans.GUIDReference))


            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf StartLoadFacePicture, New Object() {Trans, Sizes.FacePictureSize})

            System.Threading.ThreadPool.QueueUserWorkItem(AddressOf StartLoadIDPicture, New Object() {Trans, Sizes.IDPictureSize})


        Catch ex As Exception
            EventLogEntry(Me.GetType, "Failed to start loading transaction pictures", EventLogType.Error, ex)

            HidePicBoxThreadsafe(FaceBox)

            HidePicBoxThreadsafe(IDBox)

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and reads _FacePicture, which LoadTransactionPictures set before
    ''' queuing the work. The bitmap is loaded from disk when the file exists, and the box is
    ''' enabled only in that case.
    ''' </summary>
    Private Sub LoadTransactionPicturesFaceBox(FB As PictureBox, Transaction As Transaction)
        Try

            FaceBox = FB

            If _FacePicture.Exists Then
                FaceBox.Enabled = True
                FaceBox.Image = New Bitmap(_FacePicture.FullName)
            Else
                FaceBox.Image = Nothing
                FaceBox.Enabled = False
            End If

            ' The box is shown only if the transaction it was loaded for is still the selected one
            ' and neither data row is detached. This keeps a slow load from showing a picture
            ' after the user has moved to another row.
            If FB.Enabled AndAlso
               SelectedTransaction IsNot Nothing AndAlso
               Transaction IsNot Nothing AndAlso
               SelectedTransaction.DataRow.RowState <> DataRowState.Detached AndAlso
               Transaction.DataRow.RowState <> DataRowState.Detached AndAlso
               SelectedTransaction.TransactionID = Transaction.TransactionID Then

                FaceBox.Show()

            Else
                If Not IsNothing(FaceBox) Then
                    FaceBox.Image = Nothing
                    FaceBox.Enabled = False
                End If
            End If

        Catch ex As Exception
            If Not IsNothing(FaceBox) Then
                FaceBox.Image = Nothing
                FaceBox.Enabled = False
            End If
            EventLogEntry(Me.GetType, "Error Loading Face Picture: ", EventLogType.Error, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors LoadTransactionPicturesFaceBox, using _LicensePicture and IDBox.
    ''' </summary>
    Private Sub LoadTransactionPicturesIDBox(IDB As PictureBox, Transaction As Transaction)
        Try

            IDBox = IDB

            If _LicensePicture.Exists Then
                IDBox.Enabled = True
                IDBox.Image = New Bitmap(_LicensePicture.FullName)
            Else
                IDBox.Image = Nothing
                IDBox.Enabled = False
            End If

            If IDB.Enabled AndAlso
               SelectedTransaction IsNot Nothing AndAlso
               Transaction IsNot Nothing AndAlso
               SelectedTransaction.DataRow.RowState <> DataRowState.Detached AndAlso
               Transaction.DataRow.RowState <> DataRowState.Detached AndAlso
                    SelectedTransaction.TransactionID = Transaction.TransactionID Then

                IDBox.Show()

            Else
                If Not IsNothing(IDBox) Then
                    IDBox.Image = Nothing
                    IDBox.Enabled = False
                End If
            End If

        Catch ex As Exception

            If Not IsNothing(IDBox) Then
                IDBox.Image = Nothing
                IDBox.Enabled = False
            End If
            EventLogEntry(Me.GetType, "Error Loading License Picture: ", EventLogType.Error, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Accepts Nothing. Disabling the box also keeps the second press of lblMoreInformation from
    ''' showing it again.
    ''' </summary>
    Private Sub ClearPicBox(PicBox As PictureBox)
        If PicBox IsNot Nothing Then
            PicBox.Image = Nothing
            PicBox.Enabled = False
            PicBox.Hide()
        End If

    End Sub

    ''' <summary>
    ''' PicBox must not be Nothing, because InvokeRequired is read before ClearPicBox's null check
    ''' runs. From a worker thread, ClearPicBox is run on the UI thread.
    ''' </summary>
    Private Sub HidePicBoxThreadsafe(PicBox As PictureBox)
        If PicBox.InvokeRequired Then
            PicBox.Invoke(New ClearPicBoxDelegate(AddressOf ClearPicBox), PicBox)
        Else
            ClearPicBox(PicBox)
        End If

    End Sub

    ''' <summary>
    ''' Maximum is set to the picture size in bytes, so incrementing by each chunk's length fills
    ''' the bar. A size of 30000 received in three 10000-byte chunks fills it in three steps.
    ''' </summary>
    Private Sub StartPBThreadSafe(PB As ProgressBar, Size As Long)
        If PB.InvokeRequired Then
            PB.Invoke(New StartPBDelegate(AddressOf StartPB), PB, Size)
        Else
            StartPB(PB, Size)
        End If

    End Sub
    Private Sub StartPB(PB As ProgressBar, Size As Long)
        PB.Show()
        PB.Maximum = Size
    End Sub
    Private Sub StopPBThreadSafe(PB As ProgressBar)
        If PB.InvokeRequired Then
            PB.Invoke(New StopPBDelegate(AddressOf StopPB), PB)
        Else
            StopPB(PB)
        End If

    End Sub

    ''' <summary>
    ''' Resetting Value to 0 makes the next download start from an empty bar.
    ''' </summary>
    Private Sub StopPB(PB As ProgressBar)
        PB.Hide()
        PB.Value = 0
    End Sub

    ''' <summary>
    ''' State is the two-item array {Transaction, size} built by StartImageLoadingIfExists. A size
    ''' of 0 or less means there is no preview, so the box is hidden without calling the service.
    ''' Otherwise the bar is shown, the picture is downloaded, the cache is updated and the picture
    ''' is displayed. An empty result hides the box and leaves the cache value as Nothing.
    ''' </summary>
    Private Sub StartLoadFacePicture(State As Object)
        Dim Trans As Transaction
        Dim Size As Long

        Trans = State(0)

        Size = CType(State(1), Long)

        If Size > 0 Then
            StartPBThreadSafe(pbFace, Size)

            Dim FaceFileName As String = (New Guid(Trans.GUIDReference)).ToString & "_Face_Preview.jpg"
            Dim m As MemoryStream = GetImageStreamFromWS(FaceFileName, pbFace)
            If m IsNot Nothing AndAlso m.Length > 0 Then
                ' TryAdd normally fails here because LoadTransactionPicturesWS already added a
                ' Nothing placeholder. The indexer then replaces the placeholder, so the stream
                ' can be shown from the cache on later selections.
                If Not _TransactionPictureCache.TryAdd(FaceFileName, m) Then
                    _TransactionPictureCache(FaceFileName) = m
                End If

                DisplayImageThreadsafe(FaceBox, m, Trans)

            Else
                HidePicBoxThreadsafe(FaceBox)
            End If

            StopPBThreadSafe(pbFace)
        Else
            HidePicBoxThreadsafe(FaceBox)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors StartLoadFacePicture for the license preview, using pbID and IDBox.
    ''' </summary>
    Private Sub StartLoadIDPicture(State As Object)
        Dim Trans As Transaction
        Dim Size As Long

        Trans = State(0)

        Size = CType(State(1), Long)

        If Size > 0 Then
            StartPBThreadSafe(pbID, Size)

            Dim IDFileName As String = (New Guid(Trans.GUIDReference)).ToString & "_License_Preview.jpg"
            Dim m As MemoryStream = GetImageStreamFromWS(IDFileName, pbID)

            If m IsNot Nothing AndAlso m.Length > 0 Then

                If Not _TransactionPictureCache.TryAdd(IDFileName, m) Then
                    _TransactionPictureCache(IDFileName) = m
                End If

                DisplayImageThreadsafe(IDBox, m, Trans)

            Else
                HidePicBoxThreadsafe(IDBox)
            End If
            StopPBThreadSafe(pbID)
        Else
            HidePicBoxThreadsafe(IDBox)
        End If

    End Sub


    ''' <summary>
    ''' Requests the file piece by piece from the running offset and appends each piece to m. It
    ''' stops at the first response that fails or has empty content. If the service returned
    ''' 10000-byte pieces of a 25000-byte file, the offsets would be 0, 10000 and 20000 (the last
    ''' giving 5000 bytes), then 25000 would return nothing, leaving m at 25000 bytes. A failure
    ''' after some pieces returns the bytes received so far.
    ''' </summary>
    Private Function GetImageStreamFromWS(FileName As String, ByRef PB As ProgressBar) As MemoryStream
        Dim m As New MemoryStream
        Dim Picture As ILockdownTransferwsGetTransactionPictureResponse
        Dim ImageOffset As Long = 0

        Do
            Picture = _WS.GetTransactionPicture(FileName, ImageOffset)

            If Picture.Success AndAlso Picture.Content IsNot Nothing AndAlso Picture.Content.Length > 0 Then
                ' Both streams are positioned so the whole piece is copied and added after the
                ' bytes already held in m.
                Picture.Content.Position = 0
                m.Position = m.Length
                Picture.Content.CopyTo(m)
                ' The offset advances by the bytes actually received, so the next request
                ' continues where this piece ended.
                ImageOffset = ImageOffset + Picture.Content.Length
                IncrementPBThreadsafe(PB, Picture.Content.Length)
            End If

        Loop While Picture.Success AndAlso Picture.Content IsNot Nothing AndAlso Picture.Content.Length > 0

        Return m

    End Function

    ''' <summary>
    ''' Lets the download worker move the bar, running the increment on the UI thread when called
    ''' off it.
    ''' </summary>
    Private Sub IncrementPBThreadsafe(PB As ProgressBar, Value As Long)
        If PB.InvokeRequired Then
            PB.Invoke(New IncrementPBDelegate(AddressOf IncrementPB), PB, Value)
        Else
            IncrementPB(PB, Value)
        End If

    End Sub

    Private Sub IncrementPB(PB As ProgressBar, Value As Long)
        PB.Increment(Value)
    End Sub

    Private Sub DisplayImageThreadsafe(PicBox As PictureBox, ImageStream As MemoryStream, Trans As Transaction)
        If PicBox.InvokeRequired Then
            PicBox.Invoke(New DisplayImageDelegate(AddressOf DisplayImage), PicBox, ImageStream, Trans)
        Else
            DisplayImage(PicBox, ImageStream, Trans)
        End If
    End Sub

    ''' <summary>
    ''' The stream is ignored if another transaction has been selected since the download started.
    ''' It is rewound because it sits at its end after downloading and may be reused from the cache
    ''' for a later selection.
    ''' </summary>
    Private Sub DisplayImage(PicBox As PictureBox, ImageStream As MemoryStream, Trans As Transaction)
        If SelectedTransaction.TransactionID = Trans.TransactionID Then

            ImageStream.Position = 0
            PicBox.Image = Image.FromStream(ImageStream)
            PicBox.Enabled = True
            PicBox.Show()

        End If

    End Sub

    ''' <summary>
    ''' Folder pictures are expected at TransactionPicturePath\&lt;posted date as
    ''' MM_dd_yyyy&gt;\&lt;trimmed GUIDReference&gt;_Face.jpg and _License.jpg. These names use the
    ''' reference text as stored, unlike the web-service names, which use the GUID's standard
    ''' formatting.
    ''' </summary>
    Private Sub LoadTransactionPictures(Transaction As Transaction)


        Dim Path As String
        Path = CType(Transaction.DatePosted, Date).ToString("MM_dd_yyyy")


        _FacePicture = New FileInfo(System.IO.Path.Combine(GlobalSettings.UserOptions.TransactionPicturePath, Path) & "\" & Transaction.GUIDReference.Trim & "_Face.jpg")
        _LicensePicture = New FileInfo(System.IO.Path.Combine(GlobalSettings.UserOptions.TransactionPicturePath, Path) & "\" & Transaction.GUIDReference.Trim & "_License.jpg")

        ' Both FileInfo fields must be set before queuing, because the worker reads the fields
        ' rather than receiving the paths.
        System.Threading.ThreadPool.QueueUserWorkItem(AddressOf LoadTransactionPicturesHelper, Transaction)


    End Sub

    ''' <summary>
    ''' Clicking either picture box opens the same viewer.
    ''' </summary>
    Private Sub FaceBox_Click(sender As Object, e As System.EventArgs) Handles FaceBox.Click
        DisplayTransactionPictures()
    End Sub

    ''' <summary>
    ''' Hides the previous transaction's pictures and progress bars as soon as the selection
    ''' changes, before any new pictures arrive.
    ''' </summary>
    Private Sub GridTransaction_Change(sender As Object, e As AfterSelectChangeEventArgs) Handles gridTransactions.AfterSelectChange
        FaceBox.Hide()
        IDBox.Hide()
        pbFace.Hide()
        pbID.Hide()
    End Sub

    Private Sub IDBox_Click(sender As Object, e As System.EventArgs) Handles IDBox.Click
        DisplayTransactionPictures()
    End Sub

    ''' <summary>
    ''' The viewer is sized from the screen that holds this control. IsOneCamera is set True in the
    ''' branch where both boxes are visible with images, and True selects the side-by-side layout.
    ''' On a 1920-pixel-wide screen, both pictures give about 1745 by 698; a single picture gives
    ''' about 873 by 698.
    ''' </summary>
    Private Sub DisplayTransactionPictures()
        Try
            Dim frmTransPictureView As New frmTransPictureView
            Dim sc As Screen = Screen.FromControl(Me)
            Dim screenRect As Rectangle = sc.Bounds

            Dim IsOneCamera As Boolean = False

            If Not IsNothing(FaceBox.Image) AndAlso FaceBox.Visible AndAlso
                Not IsNothing(IDBox.Image) AndAlso IDBox.Visible Then
                ' two cameras

                frmTransPictureView.Width = screenRect.Width / 1.1
                frmTransPictureView.Height = frmTransPictureView.Width * 0.4
                IsOneCamera = True
            Else
                ' one camera
                frmTransPictureView.Width = screenRect.Width / 2.2
                frmTransPictureView.Height = frmTransPictureView.Width * 0.8
                IsOneCamera = False
            End If

            Dim Trans As Transaction = SelectedTransaction

            ' The posted date's string form is split on spaces. For text shaped like "<date>
            ' <time> <AM/PM>", the first part is the date and the next two are the time. Fewer
            ' parts cause an index error, which the Catch reports as a display problem.
            Dim datePosted As String() = CType(Trans.DatePosted, String).Split(" ")
            Dim dateOfTrans As String = datePosted(0)

            If IsOneCamera = True Then
                dateOfTrans = dateOfTrans & " completed at " & datePosted(1) & " " & datePosted(2)
            End If

            frmTransPictureView.Text = "Image(s) for ATM Transaction " & Trans.TransactionID & " on " & dateOfTrans
            frmTransPictureView.TransactionGuid = New Guid(Trans.GUIDReference)

            If IsOneCamera = True Then
                ' Each display box takes half the form width minus 10, and the viewer is given the
                ' full-size file names rather than the preview names.
                frmTransPictureView.FaceDisplayBox.Width = frmTransPictureView.Width / 2 - 10
                frmTransPictureView.IDDisplayBox.Width = frmTransPictureView.Width / 2 - 10
                frmTransPictureView.FaceFileName = (New Guid(Trans.GUIDReference)).ToString & "_Face.jpg"
                frmTransPictureView.IDFileName = (New Guid(Trans.GUIDReference)).ToString & "_License.jpg"
            Else
                ' With one picture, the face picture wins if FaceBox holds an image. The other
                ' display box is cleared and hidden, and the shown box takes the full width.
                If Not IsNothing(FaceBox.Image) Then
                    ' face picture
                    frmTransPictureView.FaceFileName = (New Guid(Trans.GUIDReference)).ToString & "_Face.jpg"
                    frmTransPictureView.FaceDisplayBox.Width = frmTransPictureView.Width
                    frmTransPictureView.IDDisplayBox.Image = Nothing
                    frmTransPictureView.IDDisplayBox.Hide()
                Else
                    ' id picture
                    frmTransPictureView.IDFileName = (New Guid(Trans.GUIDReference)).ToString & "_License.jpg"
                    frmTransPictureView.FaceDisplayBox.Image = Nothing
                    frmTransPictureView.FaceDisplayBox.Hide()
                    frmTransPictureView.IDDisplayBox.Width = frmTransPictureView.Width
                End If
            End If

            ' The viewer is shown modally, so this control waits until it closes.
            frmTransPictureView.ShowDialog()

        Catch ex As Exception
            MessageBox.Show("There was a problem displaying the images.", "Lockdown", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles whether bills are included, then redraws the list through UpdateDisplay.
    ''' </summary>
    Private Sub mnuBills_Click(sender As Object, e As EventArgs) Handles mnuBills.Click
        mnuBills.Checked = Not mnuBills.Checked
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Opens the view menu at the mouse position relative to the label.
    ''' </summary>
    Private Sub lblView_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblView.MouseDown
        lblView.ContextMenu.Show(lblView, New System.Drawing.Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' _bMoreInfo tells which press this is; it is flipped at the end and reset by
    ''' UpdateTransDisplay. The first press shows the void comment instead of the original notes
    ''' when it has text, and the depositor instead of the receipt and user. It shows the drawer,
    ''' full date and transfer number only when their text is non-empty, and hides the pictures. The
    ''' second press restores the compact view.
    ''' </summary>
    Private Sub lblMoreInformation_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblMoreInformation.MouseDown

        If Not _bMoreInfo Then
            'if first time pressed

            'do not show depositor, cash drawer, full date and transfer number if empty
            If txtVoidComment.Text <> "" Then
                lblVoidCommentLabel.Visible = True
                txtVoidComment.Visible = True
                txtOrigNotes.Visible = False
                lblCommentLabel.Visible = False
            Else
                lblVoidCommentLabel.Visible = False
                txtVoidComment.Visible = False
                txtOrigNotes.Visible = True
                lblCommentLabel.Visible = True
            End If

            If lblDepositor.Text <> "" Then
                lblDepositor.Visible = True
                lblDepositorLabel.Visible = True
                lblReceiptLabel.Visible = False
                lblReceiptNumber.Visible = False
                lblUserLabel.Visible = False
                lblUserName.Visible = False
            Else
                lblDepositor.Visible = False
                lblDepositor.Visible = False
                lblReceiptLabel.Visible = True
                lblReceiptNumber.Visible = True
                lblUserLabel.Visible = True
                lblUserName.Visible = True
            End If

            If lblCashDrawer.Text <> "" Then
                lblCashDrawer.Visible = True
                lblCashDrawerLabel.Visible = True
            Else
                lblCashDrawer.Visible = False
                lblCashDrawerLabel.Visible = False
            End If

            If lblFullDate.Text <> "" Then
                lblFullDate.Visible = True
                lblFullDateLabel.Visible = True
            Else
                lblFullDate.Visible = False
                lblFullDateLabel.Visible = False
            End If

            If lblTransferred.Text <> "" Then
                lblTransferred.Visible = True
                lblTransferredLabel.Visible = True
            Else
                lblTransferred.Visible = False
                lblTransferredLabel.Visible = False
            End If

            'there will be no pic boxes shown so hide empty box
            FaceBox.Visible = False
            IDBox.Visible = False

        Else
            'if second press
            lblVoidCommentLabel.Visible = False
            txtVoidComment.Visible = False

            'hide depositor, cash drawer, full date and transfer number
            lblDepositor.Visible = False
            lblDepositorLabel.Visible = False
            lblReceiptLabel.Visible = True
            lblReceiptNumber.Visible = True
            lblUserLabel.Visible = True
            lblUserName.Visible = True
            lblCashDrawer.Visible = False
            lblCashDrawerLabel.Visible = False
            lblFullDate.Visible = False
            lblFullDateLabel.Visible = False
            lblTransferred.Visible = False
            lblTransferredLabel.Visible = False

            ' Only enabled boxes come back. Successful loads enable a box, and ClearPicBox and
            ' failed loads disable it, so empty boxes stay hidden.
            If FaceBox.Enabled Then
                FaceBox.Visible = True
            End If

            If IDBox.Enabled Then
                IDBox.Visible = True
            End If

            txtOrigNotes.Visible = True
            lblCommentLabel.Visible = True

        End If

        _bMoreInfo = Not _bMoreInfo
    End Sub


    ''' <summary>
    ''' The transfer number shown by UpdateTransDisplay is converted back to Long to view that
    ''' receipt.
    ''' </summary>
    Private Sub lblTransferred_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblTransferred.MouseDown
        PrintReceipt(ViewPrintEnum.View, CLng(lblTransferred.Text), False, False)
    End Sub

    ''' <summary>
    ''' Opens the same view menu as lblView, anchored to the triangle picture.
    ''' </summary>
    Private Sub picViewTriangle_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picViewTriangle.MouseDown
        lblView.ContextMenu.Show(picViewTriangle, New System.Drawing.Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' Toggles whether checks are included, then redraws the list the same way as the bills menu.
    ''' </summary>
    Private Sub mnuChecks_Click(sender As Object, e As EventArgs) Handles mnuChecks.Click
        mnuChecks.Checked = Not mnuChecks.Checked
        UpdateDisplay()

    End Sub

End Class
