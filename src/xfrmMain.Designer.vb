<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xfrmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.xtxtURL = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.xgrGetLinks = New System.Windows.Forms.GroupBox
        Me.xlvLinkIDs = New System.Windows.Forms.ListView
        Me.chLinkID = New System.Windows.Forms.ColumnHeader
        Me.chNoOfAds = New System.Windows.Forms.ColumnHeader
        Me.chLinkNo = New System.Windows.Forms.ColumnHeader
        Me.chLinkPR = New System.Windows.Forms.ColumnHeader
        Me.chURL = New System.Windows.Forms.ColumnHeader
        Me.xbtGetLinkIDs = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.xlblCounter = New System.Windows.Forms.Label
        Me.xbtExport = New System.Windows.Forms.Button
        Me.xbtImport = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.xtxtNumberOfAds = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.xtxtAdIdPlus = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.xtxtAdIdStart = New System.Windows.Forms.TextBox
        Me.xlbxAdIDs = New System.Windows.Forms.ListBox
        Me.xbtGetAdIds = New System.Windows.Forms.Button
        Me.xWB = New System.Windows.Forms.WebBrowser
        Me.xbtAddLinks = New System.Windows.Forms.Button
        Me.xtxtMaxLinksToAdd = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.xtxtValidAdLinks = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.xtxtAddAdLinkURL = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.xtxtGetAdLinksURL = New System.Windows.Forms.TextBox
        Me.xbtAddLinksToAllPages = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.xtxtLinksAdded = New System.Windows.Forms.TextBox
        Me.label12 = New System.Windows.Forms.Label
        Me.xtxtCurrentPage = New System.Windows.Forms.TextBox
        Me.xbtDeleteAdLinks = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.xtxtRemoveAdLinkUrl = New System.Windows.Forms.TextBox
        Me.xbtDeleteLinksFromAllPages = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.xtxtPause = New System.Windows.Forms.TextBox
        Me.xbtCancel = New System.Windows.Forms.Button
        Me.xbtNavigate = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.xtxtCheckGooglePrURL = New System.Windows.Forms.TextBox
        Me.xbtCheckPrForAllPages = New System.Windows.Forms.Button
        Me.xbtCheckGooglePR = New System.Windows.Forms.Button
        Me.xtxtNon0PrFound = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.xbtExit = New System.Windows.Forms.Button
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.xgbImportExport = New System.Windows.Forms.GroupBox
        Me.xbtDoReturn = New System.Windows.Forms.Button
        Me.xbtDoImport = New System.Windows.Forms.Button
        Me.xtxtImportExport = New System.Windows.Forms.TextBox
        Me.xbtExportNon0PrLinks = New System.Windows.Forms.Button
        Me.xgrExportNon0PrLinks = New System.Windows.Forms.GroupBox
        Me.xbtReturn = New System.Windows.Forms.Button
        Me.xtxtNon0PrLinks = New System.Windows.Forms.TextBox
        Me.xgrGetLinks.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.xgbImportExport.SuspendLayout()
        Me.xgrExportNon0PrLinks.SuspendLayout()
        Me.SuspendLayout()
        '
        'xtxtURL
        '
        Me.xtxtURL.Location = New System.Drawing.Point(48, 12)
        Me.xtxtURL.Name = "xtxtURL"
        Me.xtxtURL.Size = New System.Drawing.Size(972, 20)
        Me.xtxtURL.TabIndex = 0
        Me.xtxtURL.Text = "http://www.tnx.net"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "URL"
        '
        'xgrGetLinks
        '
        Me.xgrGetLinks.Controls.Add(Me.xbtExportNon0PrLinks)
        Me.xgrGetLinks.Controls.Add(Me.xlvLinkIDs)
        Me.xgrGetLinks.Controls.Add(Me.xbtGetLinkIDs)
        Me.xgrGetLinks.Location = New System.Drawing.Point(28, 365)
        Me.xgrGetLinks.Name = "xgrGetLinks"
        Me.xgrGetLinks.Size = New System.Drawing.Size(390, 193)
        Me.xgrGetLinks.TabIndex = 2
        Me.xgrGetLinks.TabStop = False
        '
        'xlvLinkIDs
        '
        Me.xlvLinkIDs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chLinkID, Me.chNoOfAds, Me.chLinkNo, Me.chLinkPR, Me.chURL})
        Me.xlvLinkIDs.FullRowSelect = True
        Me.xlvLinkIDs.GridLines = True
        Me.xlvLinkIDs.HideSelection = False
        Me.xlvLinkIDs.Location = New System.Drawing.Point(15, 19)
        Me.xlvLinkIDs.MultiSelect = False
        Me.xlvLinkIDs.Name = "xlvLinkIDs"
        Me.xlvLinkIDs.Size = New System.Drawing.Size(368, 121)
        Me.xlvLinkIDs.TabIndex = 1
        Me.xlvLinkIDs.UseCompatibleStateImageBehavior = False
        Me.xlvLinkIDs.View = System.Windows.Forms.View.Details
        '
        'chLinkID
        '
        Me.chLinkID.Text = "Link ID"
        Me.chLinkID.Width = 99
        '
        'chNoOfAds
        '
        Me.chNoOfAds.Text = "Number of Ad Links"
        Me.chNoOfAds.Width = 116
        '
        'chLinkNo
        '
        Me.chLinkNo.Text = "Link No"
        Me.chLinkNo.Width = 77
        '
        'chLinkPR
        '
        Me.chLinkPR.Text = "Link PR"
        '
        'chURL
        '
        Me.chURL.Width = 0
        '
        'xbtGetLinkIDs
        '
        Me.xbtGetLinkIDs.Location = New System.Drawing.Point(67, 154)
        Me.xbtGetLinkIDs.Name = "xbtGetLinkIDs"
        Me.xbtGetLinkIDs.Size = New System.Drawing.Size(75, 23)
        Me.xbtGetLinkIDs.TabIndex = 0
        Me.xbtGetLinkIDs.Text = "Get Link IDs"
        Me.xbtGetLinkIDs.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.xlblCounter)
        Me.GroupBox2.Controls.Add(Me.xbtExport)
        Me.GroupBox2.Controls.Add(Me.xbtImport)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.xtxtNumberOfAds)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.xtxtAdIdPlus)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.xtxtAdIdStart)
        Me.GroupBox2.Controls.Add(Me.xlbxAdIDs)
        Me.GroupBox2.Location = New System.Drawing.Point(435, 365)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(389, 193)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'xlblCounter
        '
        Me.xlblCounter.AutoSize = True
        Me.xlblCounter.Location = New System.Drawing.Point(6, 175)
        Me.xlblCounter.Name = "xlblCounter"
        Me.xlblCounter.Size = New System.Drawing.Size(0, 13)
        Me.xlblCounter.TabIndex = 16
        '
        'xbtExport
        '
        Me.xbtExport.Location = New System.Drawing.Point(226, 170)
        Me.xbtExport.Name = "xbtExport"
        Me.xbtExport.Size = New System.Drawing.Size(75, 23)
        Me.xbtExport.TabIndex = 15
        Me.xbtExport.Text = "Export"
        Me.xbtExport.UseVisualStyleBackColor = True
        '
        'xbtImport
        '
        Me.xbtImport.Location = New System.Drawing.Point(125, 170)
        Me.xbtImport.Name = "xbtImport"
        Me.xbtImport.Size = New System.Drawing.Size(75, 23)
        Me.xbtImport.TabIndex = 14
        Me.xbtImport.Text = "Import"
        Me.xbtImport.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(260, 150)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "x"
        '
        'xtxtNumberOfAds
        '
        Me.xtxtNumberOfAds.Location = New System.Drawing.Point(278, 146)
        Me.xtxtNumberOfAds.Name = "xtxtNumberOfAds"
        Me.xtxtNumberOfAds.Size = New System.Drawing.Size(74, 20)
        Me.xtxtNumberOfAds.TabIndex = 12
        Me.xtxtNumberOfAds.Text = "40000"
        Me.xtxtNumberOfAds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(163, 150)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "+"
        '
        'xtxtAdIdPlus
        '
        Me.xtxtAdIdPlus.Location = New System.Drawing.Point(182, 146)
        Me.xtxtAdIdPlus.Name = "xtxtAdIdPlus"
        Me.xtxtAdIdPlus.Size = New System.Drawing.Size(74, 20)
        Me.xtxtAdIdPlus.TabIndex = 10
        Me.xtxtAdIdPlus.Text = "40000"
        Me.xtxtAdIdPlus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(31, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Starting:"
        '
        'xtxtAdIdStart
        '
        Me.xtxtAdIdStart.Location = New System.Drawing.Point(83, 146)
        Me.xtxtAdIdStart.Name = "xtxtAdIdStart"
        Me.xtxtAdIdStart.Size = New System.Drawing.Size(74, 20)
        Me.xtxtAdIdStart.TabIndex = 8
        Me.xtxtAdIdStart.Text = "47060000"
        Me.xtxtAdIdStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'xlbxAdIDs
        '
        Me.xlbxAdIDs.FormattingEnabled = True
        Me.xlbxAdIDs.Location = New System.Drawing.Point(16, 19)
        Me.xlbxAdIDs.Name = "xlbxAdIDs"
        Me.xlbxAdIDs.Size = New System.Drawing.Size(356, 121)
        Me.xlbxAdIDs.Sorted = True
        Me.xlbxAdIDs.TabIndex = 1
        '
        'xbtGetAdIds
        '
        Me.xbtGetAdIds.Location = New System.Drawing.Point(834, 561)
        Me.xbtGetAdIds.Name = "xbtGetAdIds"
        Me.xbtGetAdIds.Size = New System.Drawing.Size(75, 23)
        Me.xbtGetAdIds.TabIndex = 0
        Me.xbtGetAdIds.Text = "Get ads IDs"
        Me.xbtGetAdIds.UseVisualStyleBackColor = True
        '
        'xWB
        '
        Me.xWB.Location = New System.Drawing.Point(12, 38)
        Me.xWB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.xWB.Name = "xWB"
        Me.xWB.Size = New System.Drawing.Size(1051, 321)
        Me.xWB.TabIndex = 4
        '
        'xbtAddLinks
        '
        Me.xbtAddLinks.Location = New System.Drawing.Point(834, 587)
        Me.xbtAddLinks.Name = "xbtAddLinks"
        Me.xbtAddLinks.Size = New System.Drawing.Size(75, 23)
        Me.xbtAddLinks.TabIndex = 5
        Me.xbtAddLinks.Text = "Add Links"
        Me.xbtAddLinks.UseVisualStyleBackColor = True
        '
        'xtxtMaxLinksToAdd
        '
        Me.xtxtMaxLinksToAdd.Location = New System.Drawing.Point(998, 563)
        Me.xtxtMaxLinksToAdd.Name = "xtxtMaxLinksToAdd"
        Me.xtxtMaxLinksToAdd.Size = New System.Drawing.Size(69, 20)
        Me.xtxtMaxLinksToAdd.TabIndex = 6
        Me.xtxtMaxLinksToAdd.Text = "7"
        Me.xtxtMaxLinksToAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(912, 567)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Max Ads to add:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(904, 427)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Valid Ad links:"
        '
        'xtxtValidAdLinks
        '
        Me.xtxtValidAdLinks.Location = New System.Drawing.Point(988, 424)
        Me.xtxtValidAdLinks.Name = "xtxtValidAdLinks"
        Me.xtxtValidAdLinks.ReadOnly = True
        Me.xtxtValidAdLinks.Size = New System.Drawing.Size(75, 20)
        Me.xtxtValidAdLinks.TabIndex = 8
        Me.xtxtValidAdLinks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 592)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Add Ad Link URL"
        '
        'xtxtAddAdLinkURL
        '
        Me.xtxtAddAdLinkURL.Location = New System.Drawing.Point(136, 589)
        Me.xtxtAddAdLinkURL.Name = "xtxtAddAdLinkURL"
        Me.xtxtAddAdLinkURL.Size = New System.Drawing.Size(688, 20)
        Me.xtxtAddAdLinkURL.TabIndex = 16
        Me.xtxtAddAdLinkURL.Text = "http://member.tnx.net/en/misc/ajax_replacer2_w_all.php"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 567)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Get Ad Links URL"
        '
        'xtxtGetAdLinksURL
        '
        Me.xtxtGetAdLinksURL.Location = New System.Drawing.Point(136, 564)
        Me.xtxtGetAdLinksURL.Name = "xtxtGetAdLinksURL"
        Me.xtxtGetAdLinksURL.Size = New System.Drawing.Size(688, 20)
        Me.xtxtGetAdLinksURL.TabIndex = 14
        Me.xtxtGetAdLinksURL.Text = "http://members.tnx.net/en/misc/ajax_openlistlinks3_w_all.php"
        '
        'xbtAddLinksToAllPages
        '
        Me.xbtAddLinksToAllPages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xbtAddLinksToAllPages.Location = New System.Drawing.Point(915, 587)
        Me.xbtAddLinksToAllPages.Name = "xbtAddLinksToAllPages"
        Me.xbtAddLinksToAllPages.Size = New System.Drawing.Size(152, 23)
        Me.xbtAddLinksToAllPages.TabIndex = 18
        Me.xbtAddLinksToAllPages.Text = "Add Links to All Pages"
        Me.xbtAddLinksToAllPages.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(908, 378)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Links Added:"
        '
        'xtxtLinksAdded
        '
        Me.xtxtLinksAdded.ForeColor = System.Drawing.Color.Blue
        Me.xtxtLinksAdded.Location = New System.Drawing.Point(988, 375)
        Me.xtxtLinksAdded.Name = "xtxtLinksAdded"
        Me.xtxtLinksAdded.ReadOnly = True
        Me.xtxtLinksAdded.Size = New System.Drawing.Size(75, 20)
        Me.xtxtLinksAdded.TabIndex = 21
        Me.xtxtLinksAdded.Text = "0"
        Me.xtxtLinksAdded.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(910, 453)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(72, 13)
        Me.label12.TabIndex = 23
        Me.label12.Text = "Current Page:"
        '
        'xtxtCurrentPage
        '
        Me.xtxtCurrentPage.Location = New System.Drawing.Point(988, 450)
        Me.xtxtCurrentPage.Name = "xtxtCurrentPage"
        Me.xtxtCurrentPage.ReadOnly = True
        Me.xtxtCurrentPage.Size = New System.Drawing.Size(75, 20)
        Me.xtxtCurrentPage.TabIndex = 22
        Me.xtxtCurrentPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'xbtDeleteAdLinks
        '
        Me.xbtDeleteAdLinks.Location = New System.Drawing.Point(834, 613)
        Me.xbtDeleteAdLinks.Name = "xbtDeleteAdLinks"
        Me.xbtDeleteAdLinks.Size = New System.Drawing.Size(75, 23)
        Me.xbtDeleteAdLinks.TabIndex = 24
        Me.xbtDeleteAdLinks.Text = "Delete Links"
        Me.xbtDeleteAdLinks.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 618)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Remove Ad Link URL"
        '
        'xtxtRemoveAdLinkUrl
        '
        Me.xtxtRemoveAdLinkUrl.Location = New System.Drawing.Point(136, 615)
        Me.xtxtRemoveAdLinkUrl.Name = "xtxtRemoveAdLinkUrl"
        Me.xtxtRemoveAdLinkUrl.Size = New System.Drawing.Size(688, 20)
        Me.xtxtRemoveAdLinkUrl.TabIndex = 25
        Me.xtxtRemoveAdLinkUrl.Text = "http://member.tnx.net/interface_scripts/ajax_remover_cron.php"
        '
        'xbtDeleteLinksFromAllPages
        '
        Me.xbtDeleteLinksFromAllPages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xbtDeleteLinksFromAllPages.Location = New System.Drawing.Point(915, 613)
        Me.xbtDeleteLinksFromAllPages.Name = "xbtDeleteLinksFromAllPages"
        Me.xbtDeleteLinksFromAllPages.Size = New System.Drawing.Size(152, 23)
        Me.xbtDeleteLinksFromAllPages.TabIndex = 27
        Me.xbtDeleteLinksFromAllPages.Text = "Del Links fr All Pages"
        Me.xbtDeleteLinksFromAllPages.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(845, 479)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Pause between calls (ms):"
        '
        'xtxtPause
        '
        Me.xtxtPause.Location = New System.Drawing.Point(988, 476)
        Me.xtxtPause.Name = "xtxtPause"
        Me.xtxtPause.Size = New System.Drawing.Size(75, 20)
        Me.xtxtPause.TabIndex = 28
        Me.xtxtPause.Text = "000"
        Me.xtxtPause.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'xbtCancel
        '
        Me.xbtCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xbtCancel.ForeColor = System.Drawing.Color.Red
        Me.xbtCancel.Location = New System.Drawing.Point(863, 519)
        Me.xbtCancel.Name = "xbtCancel"
        Me.xbtCancel.Size = New System.Drawing.Size(75, 23)
        Me.xbtCancel.TabIndex = 30
        Me.xbtCancel.Text = "Cancel"
        Me.xbtCancel.UseVisualStyleBackColor = True
        '
        'xbtNavigate
        '
        Me.xbtNavigate.Location = New System.Drawing.Point(1026, 10)
        Me.xbtNavigate.Name = "xbtNavigate"
        Me.xbtNavigate.Size = New System.Drawing.Size(37, 23)
        Me.xbtNavigate.TabIndex = 31
        Me.xbtNavigate.Text = "Go"
        Me.xbtNavigate.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 644)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Check Google PR URL"
        '
        'xtxtCheckGooglePrURL
        '
        Me.xtxtCheckGooglePrURL.Location = New System.Drawing.Point(136, 641)
        Me.xtxtCheckGooglePrURL.Name = "xtxtCheckGooglePrURL"
        Me.xtxtCheckGooglePrURL.Size = New System.Drawing.Size(688, 20)
        Me.xtxtCheckGooglePrURL.TabIndex = 32
        Me.xtxtCheckGooglePrURL.Text = "http://member.tnx.net/en/misc/ajax_recheckpr2_w_all.php"
        '
        'xbtCheckPrForAllPages
        '
        Me.xbtCheckPrForAllPages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xbtCheckPrForAllPages.Location = New System.Drawing.Point(915, 639)
        Me.xbtCheckPrForAllPages.Name = "xbtCheckPrForAllPages"
        Me.xbtCheckPrForAllPages.Size = New System.Drawing.Size(152, 23)
        Me.xbtCheckPrForAllPages.TabIndex = 35
        Me.xbtCheckPrForAllPages.Text = "Check PR for All Pages"
        Me.xbtCheckPrForAllPages.UseVisualStyleBackColor = True
        '
        'xbtCheckGooglePR
        '
        Me.xbtCheckGooglePR.Location = New System.Drawing.Point(834, 639)
        Me.xbtCheckGooglePR.Name = "xbtCheckGooglePR"
        Me.xbtCheckGooglePR.Size = New System.Drawing.Size(75, 23)
        Me.xbtCheckGooglePR.TabIndex = 34
        Me.xbtCheckGooglePR.Text = "Check PR"
        Me.xbtCheckGooglePR.UseVisualStyleBackColor = True
        '
        'xtxtNon0PrFound
        '
        Me.xtxtNon0PrFound.ForeColor = System.Drawing.Color.Blue
        Me.xtxtNon0PrFound.Location = New System.Drawing.Point(988, 401)
        Me.xtxtNon0PrFound.Name = "xtxtNon0PrFound"
        Me.xtxtNon0PrFound.ReadOnly = True
        Me.xtxtNon0PrFound.Size = New System.Drawing.Size(75, 20)
        Me.xtxtNon0PrFound.TabIndex = 37
        Me.xtxtNon0PrFound.Text = "0"
        Me.xtxtNon0PrFound.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Green
        Me.Label14.Location = New System.Drawing.Point(887, 404)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Non 0 PR Found:"
        '
        'xbtExit
        '
        Me.xbtExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xbtExit.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.xbtExit.Location = New System.Drawing.Point(955, 519)
        Me.xbtExit.Name = "xbtExit"
        Me.xbtExit.Size = New System.Drawing.Size(75, 23)
        Me.xbtExit.TabIndex = 38
        Me.xbtExit.Text = "Exit"
        Me.xbtExit.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'xgbImportExport
        '
        Me.xgbImportExport.Controls.Add(Me.xbtDoReturn)
        Me.xgbImportExport.Controls.Add(Me.xbtDoImport)
        Me.xgbImportExport.Controls.Add(Me.xtxtImportExport)
        Me.xgbImportExport.Location = New System.Drawing.Point(435, 365)
        Me.xgbImportExport.Name = "xgbImportExport"
        Me.xgbImportExport.Size = New System.Drawing.Size(389, 193)
        Me.xgbImportExport.TabIndex = 39
        Me.xgbImportExport.TabStop = False
        '
        'xbtDoReturn
        '
        Me.xbtDoReturn.Location = New System.Drawing.Point(197, 154)
        Me.xbtDoReturn.Name = "xbtDoReturn"
        Me.xbtDoReturn.Size = New System.Drawing.Size(75, 23)
        Me.xbtDoReturn.TabIndex = 2
        Me.xbtDoReturn.Text = "Return"
        Me.xbtDoReturn.UseVisualStyleBackColor = True
        '
        'xbtDoImport
        '
        Me.xbtDoImport.Location = New System.Drawing.Point(101, 154)
        Me.xbtDoImport.Name = "xbtDoImport"
        Me.xbtDoImport.Size = New System.Drawing.Size(75, 23)
        Me.xbtDoImport.TabIndex = 1
        Me.xbtDoImport.Text = "Import"
        Me.xbtDoImport.UseVisualStyleBackColor = True
        '
        'xtxtImportExport
        '
        Me.xtxtImportExport.AcceptsReturn = True
        Me.xtxtImportExport.BackColor = System.Drawing.SystemColors.Window
        Me.xtxtImportExport.Location = New System.Drawing.Point(16, 19)
        Me.xtxtImportExport.MaxLength = 0
        Me.xtxtImportExport.Multiline = True
        Me.xtxtImportExport.Name = "xtxtImportExport"
        Me.xtxtImportExport.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.xtxtImportExport.Size = New System.Drawing.Size(356, 121)
        Me.xtxtImportExport.TabIndex = 0
        '
        'xbtExportNon0PrLinks
        '
        Me.xbtExportNon0PrLinks.Location = New System.Drawing.Point(189, 154)
        Me.xbtExportNon0PrLinks.Name = "xbtExportNon0PrLinks"
        Me.xbtExportNon0PrLinks.Size = New System.Drawing.Size(130, 23)
        Me.xbtExportNon0PrLinks.TabIndex = 2
        Me.xbtExportNon0PrLinks.Text = "Export Non 0 PR links"
        Me.xbtExportNon0PrLinks.UseVisualStyleBackColor = True
        '
        'xgrExportNon0PrLinks
        '
        Me.xgrExportNon0PrLinks.Controls.Add(Me.xbtReturn)
        Me.xgrExportNon0PrLinks.Controls.Add(Me.xtxtNon0PrLinks)
        Me.xgrExportNon0PrLinks.Location = New System.Drawing.Point(28, 365)
        Me.xgrExportNon0PrLinks.Name = "xgrExportNon0PrLinks"
        Me.xgrExportNon0PrLinks.Size = New System.Drawing.Size(390, 193)
        Me.xgrExportNon0PrLinks.TabIndex = 40
        Me.xgrExportNon0PrLinks.TabStop = False
        '
        'xbtReturn
        '
        Me.xbtReturn.Location = New System.Drawing.Point(148, 154)
        Me.xbtReturn.Name = "xbtReturn"
        Me.xbtReturn.Size = New System.Drawing.Size(75, 23)
        Me.xbtReturn.TabIndex = 4
        Me.xbtReturn.Text = "Return"
        Me.xbtReturn.UseVisualStyleBackColor = True
        '
        'xtxtNon0PrLinks
        '
        Me.xtxtNon0PrLinks.AcceptsReturn = True
        Me.xtxtNon0PrLinks.BackColor = System.Drawing.SystemColors.Window
        Me.xtxtNon0PrLinks.Location = New System.Drawing.Point(17, 17)
        Me.xtxtNon0PrLinks.MaxLength = 0
        Me.xtxtNon0PrLinks.Multiline = True
        Me.xtxtNon0PrLinks.Name = "xtxtNon0PrLinks"
        Me.xtxtNon0PrLinks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.xtxtNon0PrLinks.Size = New System.Drawing.Size(356, 121)
        Me.xtxtNon0PrLinks.TabIndex = 3
        '
        'xfrmMain
        '
        Me.AcceptButton = Me.xbtNavigate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1079, 665)
        Me.Controls.Add(Me.xbtExit)
        Me.Controls.Add(Me.xtxtNon0PrFound)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.xbtCheckPrForAllPages)
        Me.Controls.Add(Me.xbtCheckGooglePR)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.xtxtCheckGooglePrURL)
        Me.Controls.Add(Me.xbtNavigate)
        Me.Controls.Add(Me.xbtCancel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.xbtGetAdIds)
        Me.Controls.Add(Me.xtxtPause)
        Me.Controls.Add(Me.xbtDeleteLinksFromAllPages)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.xtxtRemoveAdLinkUrl)
        Me.Controls.Add(Me.xbtDeleteAdLinks)
        Me.Controls.Add(Me.label12)
        Me.Controls.Add(Me.xtxtCurrentPage)
        Me.Controls.Add(Me.xtxtLinksAdded)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.xbtAddLinksToAllPages)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.xtxtAddAdLinkURL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.xtxtGetAdLinksURL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.xtxtValidAdLinks)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.xtxtMaxLinksToAdd)
        Me.Controls.Add(Me.xbtAddLinks)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.xtxtURL)
        Me.Controls.Add(Me.xWB)
        Me.Controls.Add(Me.xgbImportExport)
        Me.Controls.Add(Me.xgrGetLinks)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.xgrExportNon0PrLinks)
        Me.Name = "xfrmMain"
        Me.Text = "TNX"
        Me.xgrGetLinks.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.xgbImportExport.ResumeLayout(False)
        Me.xgbImportExport.PerformLayout()
        Me.xgrExportNon0PrLinks.ResumeLayout(False)
        Me.xgrExportNon0PrLinks.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents xtxtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents xgrGetLinks As System.Windows.Forms.GroupBox
    Friend WithEvents xbtGetLinkIDs As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents xlbxAdIDs As System.Windows.Forms.ListBox
    Friend WithEvents xbtGetAdIds As System.Windows.Forms.Button
    Friend WithEvents xWB As System.Windows.Forms.WebBrowser
    Friend WithEvents xbtAddLinks As System.Windows.Forms.Button
    Friend WithEvents xlvLinkIDs As System.Windows.Forms.ListView
    Friend WithEvents xtxtMaxLinksToAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chNoOfAds As System.Windows.Forms.ColumnHeader
    Friend WithEvents chLinkID As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents xtxtValidAdLinks As System.Windows.Forms.TextBox
    Friend WithEvents chLinkNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents xtxtAddAdLinkURL As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents xtxtGetAdLinksURL As System.Windows.Forms.TextBox
    Friend WithEvents xbtAddLinksToAllPages As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents xtxtLinksAdded As System.Windows.Forms.TextBox
    Friend WithEvents label12 As System.Windows.Forms.Label
    Friend WithEvents xtxtCurrentPage As System.Windows.Forms.TextBox
    Friend WithEvents xbtDeleteAdLinks As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents xtxtRemoveAdLinkUrl As System.Windows.Forms.TextBox
    Friend WithEvents xbtDeleteLinksFromAllPages As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents xtxtPause As System.Windows.Forms.TextBox
    Friend WithEvents xbtCancel As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents xtxtAdIdStart As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents xtxtAdIdPlus As System.Windows.Forms.TextBox
    Friend WithEvents xbtNavigate As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents xtxtCheckGooglePrURL As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents xtxtNumberOfAds As System.Windows.Forms.TextBox
    Friend WithEvents xbtCheckPrForAllPages As System.Windows.Forms.Button
    Friend WithEvents xbtCheckGooglePR As System.Windows.Forms.Button
    Friend WithEvents xtxtNon0PrFound As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chLinkPR As System.Windows.Forms.ColumnHeader
    Friend WithEvents xbtExit As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents xgbImportExport As System.Windows.Forms.GroupBox
    Friend WithEvents xbtDoReturn As System.Windows.Forms.Button
    Friend WithEvents xbtDoImport As System.Windows.Forms.Button
    Friend WithEvents xtxtImportExport As System.Windows.Forms.TextBox
    Friend WithEvents xbtExport As System.Windows.Forms.Button
    Friend WithEvents xbtImport As System.Windows.Forms.Button
    Friend WithEvents xlblCounter As System.Windows.Forms.Label
    Friend WithEvents chURL As System.Windows.Forms.ColumnHeader
    Friend WithEvents xbtExportNon0PrLinks As System.Windows.Forms.Button
    Friend WithEvents xgrExportNon0PrLinks As System.Windows.Forms.GroupBox
    Friend WithEvents xbtReturn As System.Windows.Forms.Button
    Friend WithEvents xtxtNon0PrLinks As System.Windows.Forms.TextBox

End Class
