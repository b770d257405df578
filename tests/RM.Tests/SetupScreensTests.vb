''' <summary>
''' Setup screens opened from Form1's Setup menu: Quick Menu Buttons (Form37), Hardware Setup
''' (Form54), Invoice / Receipt Setup (Form60) and e-mail and SMS Setup (emailSetup). Form54's and
''' Form60's Submit restart the program (Application.Restart), so only what they show is run here.
''' </summary>
Public Class SetupScreensTests
    Implements IDisposable

    Private ReadOnly Dialogs As New DialogsTests()
    Private ReadOnly Main As RM.Form1 = SaleScreenTestData.Start(Dialogs)

    Public Sub Dispose() Implements IDisposable.Dispose
        SaleScreenTestData.Finish(Dialogs)
    End Sub

    ''' <summary>
    ''' A new sub-menu (yes, then its name) and a quick button in it are stored; on Close the sale
    ''' screen shows the sub-menu tab and the button.
    ''' </summary>
    <Fact>
    Public Sub QuickMenuButtons_NewSubMenuAndButton_ShowOnTheSaleScreen()
        Main.qmb_Click(Nothing, EventArgs.Empty)
        Dim quick = RM.My.MyProject.Forms.Form37
        Dialogs.Press(Of RM.Form44)("Button9")
        Dialogs.Type(Of RM.Form43)("Drinks")
        Dialogs.CloseMessage()
        SharedTestData.Click(quick.Button6)
        quick.Text1.Text = "COKE"
        Dialogs.CloseMessage()
        SharedTestData.Click(quick.Button5)
        Assert.Equal({"MsgBox:Success", "MsgBox:Success"}, Dialogs.Seen.Where(Function(seen) seen.StartsWith("MsgBox:")))
        Assert.Equal("Drinks", SharedTestData.Scalar("SELECT SubMenu FROM QuickButtons WHERE ButtonName = 'COKE'"))

        SharedTestData.Click(quick.Button3)
        Assert.Equal({"Drinks", "COKE"}, {Main.Button17.Text, Main.LblCom5.Text})
        Assert.True(Main.Button17.Visible And Main.LblCom5.Visible)
    End Sub

    ''' <summary>Ten sub-menus, A to J, with a row named none after A.</summary>
    Private Shared ReadOnly SubMenusWithNone As String = "INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES " &
        "('A', 1), ('none', 2), ('B', 3), ('C', 4), ('D', 5), ('E', 6), ('F', 7), ('G', 8), ('H', 9), ('I', 10), ('J', 11)"

    ''' <summary>
    ''' The sub-menu arrows page by the eight shown sub-menus, a row named none taking no place:
    ''' next shows I and J, back shows A to H again.
    ''' </summary>
    <Fact>
    Public Sub QuickMenuButtons_SubMenuArrows_PagePastARowNamedNone()
        SharedTestData.Run(SubMenusWithNone)
        Main.qmb_Click(Nothing, EventArgs.Empty)
        Dim quick = RM.My.MyProject.Forms.Form37
        SharedTestData.Click(quick.Button16)
        Assert.Equal({"I", "J"}, {quick.Button17.Text, quick.Button18.Text})
        SharedTestData.Click(quick.Button15)
        Assert.Equal({"A", "H"}, {quick.Button17.Text, quick.Button24.Text})
    End Sub

    ''' <summary>The sale screen's sub-menu arrows page the same way.</summary>
    <Fact>
    Public Sub SaleScreen_SubMenuArrows_PagePastARowNamedNone()
        SharedTestData.Run(SubMenusWithNone)
        Main.RefreshSubMenuButtons()
        SharedTestData.Click(Main.Button16)
        Assert.Equal({"I", "J"}, {Main.Button17.Text, Main.Button18.Text})
        SharedTestData.Click(Main.Button15)
        Assert.Equal({"A", "H"}, {Main.Button17.Text, Main.Button24.Text})
    End Sub

    ''' <summary>
    ''' Deleting a sub-menu that another station sharing the database has deleted already leaves
    ''' the other sub-menus' order as that station left it.
    ''' </summary>
    <Fact>
    Public Sub QuickMenuButtons_DeletingASubMenuAlreadyGone_KeepsTheOthersOrder()
        SharedTestData.Run("INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES ('Drinks', 1), ('Food', 2), ('Wine', 3)")
        Main.qmb_Click(Nothing, EventArgs.Empty)
        Dim quick = RM.My.MyProject.Forms.Form37
        SharedTestData.Run("DELETE FROM QuickSubMenuButtons WHERE ButtonName = 'Drinks'", "UPDATE QuickSubMenuButtons SET ButtonOrder = ButtonOrder - 1")
        Dialogs.Press(Of RM.Form44)("Button9")
        SharedTestData.Click(quick.PictureBox34)
        Assert.Equal({"Food|1", "Wine|2"}, SharedTestData.Rows("SELECT ButtonName, ButtonOrder FROM QuickSubMenuButtons ORDER BY ButtonOrder"))
    End Sub

    ''' <summary>
    ''' Two sub-menus numbered alike (as after a sub-menu was deleted and buttons added): the arrows
    ''' of rows 2, 3, 8, 10 and 12 move Drinks' buttons, and Food keeps its order.
    ''' </summary>
    <Fact>
    Public Sub QuickMenuButtons_MovingButtons_LeavesTheOtherSubMenusOrder()
        SharedTestData.Run("INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES ('Drinks', 1), ('Food', 2)",
                           "INSERT INTO QuickButtons (ButtonPicture, ButtonName, SubMenu, ButtonOrder) VALUES " &
                           String.Join(",", Enumerable.Range(1, 13).Select(Function(i) $"('none', 'D{i:00}', 'Drinks', {i}), ('none', 'F{i:00}', 'Food', {i})")))
        Main.qmb_Click(Nothing, EventArgs.Empty)
        Dim quick = RM.My.MyProject.Forms.Form37
        For Each arrow In {quick.PictureBox9, quick.PictureBox12, quick.PictureBox93, quick.PictureBox84, quick.PictureBox76}
            SharedTestData.Click(arrow)
        Next
        Assert.Equal(Split("D02 D01 D04 D03 D05 D06 D08 D07 D09 D11 D10 D13 D12"),
                     SharedTestData.Rows("SELECT ButtonName FROM QuickButtons WHERE SubMenu = 'Drinks' ORDER BY ButtonOrder"))
        Assert.Equal(Enumerable.Range(1, 13).Select(Function(i) $"F{i:00}"),
                     SharedTestData.Rows("SELECT ButtonName FROM QuickButtons WHERE SubMenu = 'Food' ORDER BY ButtonOrder"))
    End Sub

    ''' <summary>
    ''' Deleting Drinks' COKE (row 1), then WATER (row 3), removes just those two, though Food has a
    ''' COKE too and a button numbered like WATER.
    ''' </summary>
    <Fact>
    Public Sub QuickMenuButtons_DeletingButtons_LeavesTheOtherSubMenusButtons()
        SharedTestData.Run("INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES ('Drinks', 1), ('Food', 2)",
                           "INSERT INTO QuickButtons (ButtonPicture, ButtonName, SubMenu, ButtonOrder) VALUES ('none', 'COKE', 'Food', 5), ('none', 'SOUP', 'Food', 3), ('none', 'BREAD', 'Food', 4), " &
                           "('none', 'COKE', 'Drinks', 1), ('none', 'TEA', 'Drinks', 2), ('none', 'JUICE', 'Drinks', 3), ('none', 'WATER', 'Drinks', 4)")
        Main.qmb_Click(Nothing, EventArgs.Empty)
        Dim quick = RM.My.MyProject.Forms.Form37
        Dialogs.Press(Of RM.Form44)("Button9")
        SharedTestData.Click(quick.PictureBox3)
        Dialogs.Press(Of RM.Form44)("Button9")
        SharedTestData.Click(quick.PictureBox14)
        Assert.Equal({"TEA", "JUICE"}, SharedTestData.Rows("SELECT ButtonName FROM QuickButtons WHERE SubMenu = 'Drinks' ORDER BY ButtonOrder"))
        Assert.Equal({"SOUP", "BREAD", "COKE"}, SharedTestData.Rows("SELECT ButtonName FROM QuickButtons WHERE SubMenu = 'Food' ORDER BY ButtonOrder, ButtonName"))
    End Sub

    ''' <summary>
    ''' Renaming a button (row 1), then Yes to a new picture and Cancel in the file dialog, keeps the
    ''' button's picture.
    ''' </summary>
    <Fact>
    Public Sub QuickMenuButtons_RenameThenCancelledPicture_KeepsThePicture()
        SharedTestData.Run("INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES ('Drinks', 1)",
                           "INSERT INTO QuickButtons (ButtonPicture, ButtonName, SubMenu, ButtonOrder) VALUES ('coke.png', 'COKE', 'Drinks', 1)")
        Main.qmb_Click(Nothing, EventArgs.Empty)
        Dim quick = RM.My.MyProject.Forms.Form37
        Dialogs.Type(Of RM.Form43)("COLA")
        Dialogs.Press(Of RM.Form44)("Button9")
        Dialogs.Answers.Enqueue(Function(f)
                                    If f.GetType().Name <> "DialogForm" Then Return False
                                    f.Close()
                                    Return True
                                End Function)
        SharedTestData.Click(quick.PictureBox6)
        Assert.Equal({"COLA|coke.png"}, SharedTestData.Rows("SELECT ButtonName, ButtonPicture FROM QuickButtons"))
    End Sub

    ''' <summary>
    ''' Hardware Setup opens at its designed size and shows the stored printer kind (receipt
    ''' printer), barcode length and pole display width.
    ''' </summary>
    <Fact>
    Public Sub HardwareSetup_ShowsTheStoredSettings()
        SharedTestData.Run("UPDATE Setup SET printeroff = 0, Printer = 0, barcode = 12, PolePORT = 'COM3', PoleChars = 40")
        Main.Hs_Click(Nothing, EventArgs.Empty)
        Dim hardware = RM.My.MyProject.Forms.Form54
        Assert.Equal(New Size(689, 598), hardware.ClientSize)
        Assert.True(hardware.ImgOpt1.Visible)
        Assert.Equal({"12", "40"}, {hardware.Text1.Text, hardware.Text13.Text})
    End Sub

    ''' <summary>
    ''' Invoice / Receipt Setup opens at its designed size and shows the stored fonts and the
    ''' yes/no choices of Setup6.
    ''' </summary>
    <Fact>
    Public Sub ReceiptSetup_ShowsTheStoredFontsAndChoices()
        SharedTestData.Run("UPDATE Setup6 SET ReceiptFontName = 'Courier New', ReceiptFontSize = '10', ReceiptCustomerName = 1, ReceiptLogo = 0")
        Main.rds_Click(Nothing, EventArgs.Empty)
        Dim receipt = RM.My.MyProject.Forms.Form60
        Assert.Equal(New Size(695, 363), receipt.ClientSize)
        Assert.Equal({"Courier New", "10"}, {receipt.Text1.Text, receipt.Text2.Text})
        Assert.True(receipt.ImgOpt5.Visible And receipt.ImgOpt2.Visible)
    End Sub

    ''' <summary>
    ''' e-mail and SMS Setup (at its designed size): Save keeps the account (address, server, port, user, password, SSL
    ''' off); opened again, the form splits the address back into name and domain.
    ''' </summary>
    <Fact>
    Public Sub EmailSetup_SaveKeepsTheAccount_AndItIsShownAgain()
        Main.EmailAndSMSSetupToolStripMenuItem.PerformClick()
        Dim mail = RM.My.MyProject.Forms.emailSetup
        Assert.Equal(New Size(570, 375), mail.ClientSize)
        mail.Text1.Text = "pos.test" : mail.Combo1.Text = "gmail.com"
        mail.Text2.Text = "127.0.0.1" : mail.Text3.Text = "2525"
        mail.Text4.Text = "pos.test" : mail.Text5.Text = "secret"
        SharedTestData.Click(mail.ImgChk3)
        Dialogs.CloseMessage()
        SharedTestData.Click(mail.Button19)
        Assert.Equal({"MsgBox:Information"}, Dialogs.Seen)
        Assert.Equal("pos.test@gmail.com|127.0.0.1|2525|pos.test|secret|0",
                     SharedTestData.Scalar("SELECT email || '|' || server || '|' || port || '|' || username || '|' || password || '|' || ssl FROM emailSetup"))

        mail.Dispose()
        Main.EmailAndSMSSetupToolStripMenuItem.PerformClick()
        mail = RM.My.MyProject.Forms.emailSetup
        Assert.Equal({"pos.test", "gmail.com", "127.0.0.1", "2525"}, {mail.Text1.Text, mail.Combo1.Text, mail.Text2.Text, mail.Text3.Text})
    End Sub

    ''' <summary>e-mail and SMS Setup opened on an account saved with SSL off shows SSL unchecked.</summary>
    <Fact>
    Public Sub EmailSetup_ShowsTheStoredSslChoice()
        SharedTestData.Run("UPDATE emailSetup SET email = 'shop@gmail.com', server = 'smtp.gmail.com', port = '587', username = 'shop', password = 'x', ssl = 0")
        Main.EmailAndSMSSetupToolStripMenuItem.PerformClick()
        Dim mail = RM.My.MyProject.Forms.emailSetup
        Assert.True(mail.ImgUnChk3.Visible)
        Assert.False(mail.ImgChk3.Visible)
        mail.Dispose()
    End Sub

End Class
