Public Class frmAbout

    Public Sub New()
        Me.InitializeComponent()
        ' Runs after InitializeComponent so the shared lock icon replaces whatever icon the
        ' designer assigned.
        Me.Icon = My.Resources.LockIcon 'Change icon
    End Sub

    Private Sub linkLanlaLinWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkLanlaLinWeb.Click
        OpenWebPage("www.myLanlaLin.com", "default")
        ' Close is called only after OpenWebPage returns, so the dialog stays open while the page
        ' is being launched.
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = "Custom" + vbCrLf + Application.ProductVersion
        Label2.Text = "©  2004-" & CopyrightEndYear & " LanlaLin, Inc."
        txtCopyright.Text = "ScanTools© Plus Link SDK Copyright © 2002, 2004, 2005, 2006 Pearson Education, Inc. or its affiliate(s).  All rights reserved.  Use permitted only under license.  www.pearsonncs.com ScanTools©(Plus) Copyright © 1993 © 2006 Pearson Education, Inc. or its affiliate(s).  All rights reserved.  Use permitted only under license.  www.pearsonncs.com Imaging Technology provided under License by AccuSoft Corporation.  ImageGear © 1996-2004.  All Rights Reserved. Copyright © 2002, 2004, 2005, 2006  Pearson Education, Inc. or its affiliate(s). All rights reserved.  Use permitted only under license. No part of the Help may be reproduced in any form, or by any means, without permission from Pearson NCS. www.pearsonncs.com.  Log4net (Apache 2.0, January 2004).  SharpZipLib (GNU General Public License v2, June 1991)"
        lblSoftwareName.Text = "Lockdown Resident Banking"

    End Sub

    Private Sub lblVersion_Click(sender As Object, e As EventArgs) Handles lblVersion.Click

    End Sub

End Class
