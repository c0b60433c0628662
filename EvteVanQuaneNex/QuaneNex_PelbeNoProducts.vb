''' <summary>
''' The purpose of this form is to allow the user to select a PelbeNo product from a list of products.
''' The product will then be ordered by calling up the website for that product.
''' </summary>
Public Class QuaneNex_PelbeNoProducts

    ''' <summary>
    ''' Closes the form since no selection was made.
    ''' </summary>
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click

        '' *** no product selected, so exit the form
        Me.Close()

    End Sub

    ''' <summary>
    ''' Click on PelbeNo / Family Software image and side picture desired,
    ''' thereby displaying the order page
    ''' </summary>
    Private Sub btmFwFS_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFS.Click

        '' *** display order page for Fw PelbeNo / Family Software
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-12"
        ' Under .NET Framework, Process.Start with a URL goes through the shell, so the page opens
        ' in the default browser.
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    ''' <summary>
    ''' Click on Family Savings Forecaster image and side picture desired,
    ''' thereby displaying the order page
    ''' </summary>
    Private Sub btnFwFSF_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFSF.Click

        '' *** display order page for Fw Family Savings Forecaster
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-2"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    ''' <summary>
    ''' Click on Family Loan Calculator image and side picture desired,
    ''' thereby displaying the order page
    ''' </summary>
    Private Sub btnFwFLC_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFLC.Click

        '' *** display order page for Fw Family Loan Calculator
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-3"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub


    ''' <summary>
    ''' Click on Family History LITE image and side picture desired,
    ''' thereby displaying the order page
    ''' </summary>
    Private Sub btnFwFHL_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFHL.Click

        '' *** display order page for Fw Family History LITE
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-4"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    ''' <summary>
    ''' Click on Family Message of the Day image and side picture desired,
    ''' thereby displaying the order page
    ''' </summary>
    Private Sub btnFwMOTD_Click(sender As System.Object, e As System.EventArgs) Handles btnFwMOTD.Click

        '' *** Display order page for Fw Family Message of the Day
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-5"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    ''' <summary>
    ''' Click on Family Software BUNDLE image and side picture desired,
    ''' thereby displaying the order page
    ''' </summary>
    Private Sub btnFwFSB_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFSB.Click

        '' *** Display order page for Fw Family Software BUNDLE
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-6"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    Private Sub btnFwFHI_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFHI.Click

        ' *** Display order page for Fw Family Home Inventory
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-7"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    Private Sub btnFwFF_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFF.Click

        ' *** Display order page for Fw Family Software FF
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-8"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    Private Sub btnFwFD_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFD.Click

        ' *** Display order page for Fw Family Software FD
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-9"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    ''' <summary>
    ''' This button has its own order link, separate from the one used by the bundle button.
    ''' </summary>
    Private Sub btnFwFTB_Click(sender As System.Object, e As System.EventArgs) Handles btnFwFTB.Click

        ' *** Display order page for Fw Family Software TB
        Dim strWebLink = "https://shopper.mycommerce.com/checkout/product/1234-17"
        System.Diagnostics.Process.Start(strWebLink)

    End Sub

    ''' <summary>
    ''' Runs before the form is first shown and overrides every Location set in the designer, so
    ''' moving controls in the designer has no effect on where they appear. Each position is
    ''' computed from controls placed earlier in this method, so the order of the steps matters.
    ''' </summary>
    Private Sub QuaneNex_PelbeNoProducts_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '' *** if you move the pictureboxes by the same amount as the button,
        '' *** then the 3-D image will be displayed instead of the 2-D, so 
        '' *** the number below (picture position offset) must be different
        '' *** from the number used to move the button
        '' *** NOTE: A number between 4 and 10 seems to work better than the number
        ''***       that moves the button !!!

        Dim intPictureOffset As Short

        ' The offset is added to each button's Top and Left to place its picture, except for
        ' Family Software, which uses fixed values below.
        intPictureOffset = 4

        '*****************************************************************************************
        '*** position products on form
        '*****************************************************************************************
        '** position PelbeNo / Family Software (first product)
        btnFwFS.Left = 10
        btnFwFS.Top = 10

        ' The picture sits 2 pixels inside the button's corner and does not use intPictureOffset.
        pbxFwFS.Left = 12
        pbxFwFS.Top = 12

        ' lblFwFS is hidden in the designer, so this position only matters if the label is made
        ' visible.
        lblFwFS.Top = btnFwFS.Top + btnFwFS.Height + 5
        lblFwFS.Left = btnFwFS.Left + 40

        '*****************************************************************************************
        ''** position Family Decisions
        btnFwFD.Top = btnFwFS.Top + btnFwFS.Height + 20
        btnFwFD.Left = btnFwFS.Left + 20

        pbxFwFD.Top = btnFwFD.Top + intPictureOffset
        pbxFwFD.Left = btnFwFD.Left + intPictureOffset

        '*****************************************************************************************
        '** position Family Savings Forecaster (first row of second column)
        btnFwFSF.Top = btnFwFS.Top
        ' Family Software must already be positioned, because this column starts from its right
        ' edge.
        btnFwFSF.Left = btnFwFS.Left + btnFwFS.Width + 20

        pbxFwFSF.Top = btnFwFSF.Top + intPictureOffset
        pbxFwFSF.Left = btnFwFSF.Left + intPictureOffset

        '*****************************************************************************************
        '*** position Family Loan Calculator
        btnFwFLC.Top = btnFwFSF.Top + btnFwFSF.Height + 5
        btnFwFLC.Left = btnFwFSF.Left + 20
        ' Height / 2 is floating division, and the sum is rounded when stored in the Integer Top.
        ' For a Top of 500 and a height of 183, 500 + 91.5 + 20 + 4 = 615.5, which is stored as
        ' 616.
        pbxFwFLC.Top = btnFwFLC.Top + ((btnFwFLC.Height / 2) + 20) + intPictureOffset
        pbxFwFLC.Left = btnFwFLC.Left + intPictureOffset + 10

        '*****************************************************************************************
        ''** position Family Message of the Day below and to the left of Family Loan Calculator
        btnFwMOTD.Top = btnFwFLC.Top + btnFwFLC.Height + 5
        btnFwMOTD.Left = btnFwFSF.Left - 20

        pbxFwMOTD.Top = btnFwMOTD.Top + intPictureOffset
        pbxFwMOTD.Left = btnFwMOTD.Left + intPictureOffset

        '*****************************************************************************************
        '*** position Family Software BUNDLE
        btnFwFSB.Left = btnFwFSF.Left + btnFwFSF.Width + 20
        btnFwFSB.Top = btnFwFSF.Top

        pbxFwFSB.Top = btnFwFSB.Top + intPictureOffset
        pbxFwFSB.Left = btnFwFSB.Left + intPictureOffset

        '*****************************************************************************************
        '*** position Family Tools Bundle
        btnFwFTB.Top = btnFwFSB.Top + btnFwFSB.Height + 5
        btnFwFTB.Left = btnFwFSB.Left + 20

        pbxFwFTB.Top = btnFwFTB.Top + intPictureOffset
        pbxFwFTB.Left = btnFwFTB.Left + intPictureOffset


        '*****************************************************************************************
        '*** Family Tools Bundle picture is brought in front of the other controls
        pbxFwFTB.BringToFront()

        '*****************************************************************************************
        '*** position Family Finances
        btnFwFF.Top = btnFwFTB.Top + btnFwFTB.Height + 5
        ' Family Message of the Day must already be positioned, because this step reads its Left
        ' and Width.
        btnFwFF.Left = btnFwMOTD.Left + btnFwMOTD.Width + 10

        pbxFwFF.Top = btnFwFF.Top + intPictureOffset
        pbxFwFF.Left = btnFwFF.Left + intPictureOffset

        '*****************************************************************************************
        '*** position Family Home Inventory
        btnFwFHI.Top = btnFwFSB.Top
        btnFwFHI.Left = btnFwFSB.Left + btnFwFSB.Width + 15

        pbxFwFHI.Top = btnFwFHI.Top + intPictureOffset
        pbxFwFHI.Left = btnFwFHI.Left + intPictureOffset

        '*****************************************************************************************
        '*** position Family History LITE (to the right of Family Finances)
        btnFwFHL.Top = btnFwFF.Top - 50
        btnFwFHL.Left = btnFwFF.Left + btnFwFF.Width + 15

        pbxFwFHL.Top = btnFwFHL.Top + intPictureOffset
        ' This badge is pinned to the right edge of the button rather than the left. With the
        ' designer sizes, 1114 + 233 - 54 - 4 = 1289.
        pbxFwFHL.Left = btnFwFHL.Left + btnFwFHL.Width - pbxFwFHL.Width - intPictureOffset

        '*****************************************************************************************
        '*** position "Click on an image to display order page"
        lblClickAnImage.Top = btnFwFHL.Top + btnFwFHL.Height + 10
        lblClickAnImage.Left = btnFwFHL.Left + 2

        '*****************************************************************************************
        '*** position OK button
        cmdOk.Top = lblClickAnImage.Top + lblClickAnImage.Height + 10
        ' Width / 3 is floating division and is rounded when stored. A width of 233 gives 77.67,
        ' which places the button 78 pixels from the left of Family History LITE.
        cmdOk.Left = btnFwFHL.Left + (btnFwFHL.Width / 3)

        '*****************************************************************************************
        '*** position Fw logo
        pbxFw.Top = btnFwMOTD.Top + btnFwMOTD.Height + 5
        pbxFw.Left = btnFwFS.Left + 20

        '*****************************************************************************************
        ''*** set initial heights of form
        Me.Height = pbxFw.Top + pbxFw.Height + 50
        ' Family History LITE is taken as the rightmost control, so the form width follows from
        ' its position.
        Me.Width = btnFwFHL.Left + btnFwFHL.Width + 40

    End Sub
End Class
