Imports System.Reflection

''' <summary>
''' Form37 (Setup > Quick Menu Buttons), the floor tiles of Form51 (Floor Table View) and Form53
''' (the table order screen), opened the way the program opens them, on a fresh database.
''' </summary>
Public Class QuickMenuFloorAndTableOrderTests
    Implements IDisposable

    Private ReadOnly Main As RM.Form1

    ''' <summary>A fresh database (SharedTestData.MakeDatabase) with the given SQL run in it.</summary>
    Private Shared Sub FreshDatabase(ParamArray sql() As String)
        SharedTestData.MakeDatabase()
        SharedTestData.Run(sql)
        RM.Module1.OpenSetup()
    End Sub

    Private Shared Function Open(name As String) As Form
        Dim f As Form = Application.OpenForms(name)
        Assert.NotNull(f)
        Assert.True(f.Visible)
        Return f
    End Function

    Private Shared Function Ctl(f As Form, name As String) As Control
        Return f.Controls.Find(name, True).Single()
    End Function

    Private Shared Sub Raise(target As Object, handler As String)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).
            Invoke(target, {Nothing, EventArgs.Empty})
    End Sub

    Public Sub New()
        Main = New RM.Form1()
        ' What Form1_Load reads from the settings of a till without a pole display.
        RM.Module1.PolePORT = "none"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In New ArrayList(Application.OpenForms)
            f.Close()
        Next
        Main.Dispose()
        SQLiteConnection.ClearAllPools()
    End Sub

    ''' <summary>
    ''' Setup > Quick Menu Buttons with the manager password opens Form37, whose Load builds the
    ''' sub-menu strip in ButtonOrder and selects the first sub-menu, showing its quick buttons.
    ''' </summary>
    <Fact>
    Public Sub QuickMenuButtons_OpensWithTheSubMenusAndTheFirstOnesButtons()
        FreshDatabase("INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES ('Food', 2), ('Drinks', 1)",
                      "INSERT INTO QuickButtons (ButtonPicture, ButtonName, SubMenu, ButtonOrder) VALUES ('none', 'TEA', 'Drinks', 2), ('none', 'COKE', 'Drinks', 1), ('none', 'SOUP', 'Food', 3)")
        RM.Module1.LogIn = "123"

        Raise(Main, "qmb_Click")

        Dim quick = Open("Form37")
        Assert.Equal({"Drinks", "Food"}, {Ctl(quick, "Button17").Text, Ctl(quick, "Button18").Text})
        Assert.False(Ctl(quick, "Button19").Visible)
        Assert.Equal({"COKE", "TEA"}, {Ctl(quick, "LblCom1").Text, Ctl(quick, "LblCom2").Text})
        Assert.False(Ctl(quick, "LblCom3").Visible)
    End Sub

    ''' <summary>
    ''' Floor Table View opens Form51: a table or bar stool with an open order in TableGrid shows its
    ''' occupied image and colour, the others the available ones, tables marked "none" stay hidden,
    ''' and the timer's refresh frees a table once its order is gone.
    ''' </summary>
    <Fact>
    Public Sub FloorTableView_ShowsTheTablesWithOpenOrdersOccupied()
        FreshDatabase("UPDATE Floor SET t1 = '1', t2 = '2', b1 = 'b1'",
                      "INSERT INTO TableGrid (tablename, itemno, qty, ItemID, waiter) VALUES ('1', 1, 1, 'COKE', '5'), ('b3', 1, 1, 'TEA', '5')")

        Raise(Main, "Button4_Click")

        Dim floor = Open("Form51")
        Dim occupied = Ctl(floor, "Label70").BackColor, available = Ctl(floor, "Label69").BackColor
        Assert.Equal({False, True, occupied}, {Ctl(floor, "Image1").Visible, Ctl(floor, "Image201").Visible, CObj(Ctl(floor, "Label1").BackColor)})
        Assert.Equal({True, False, available}, {Ctl(floor, "Image2").Visible, Ctl(floor, "Image202").Visible, CObj(Ctl(floor, "Label2").BackColor)})
        Assert.Equal({False, True, occupied}, {Ctl(floor, "Image57").Visible, Ctl(floor, "Image157").Visible, CObj(Ctl(floor, "Label57").BackColor)})
        Assert.Equal({True, False}, {Ctl(floor, "Image55").Visible, Ctl(floor, "Image155").Visible})
        Assert.Equal({False, False}, {Ctl(floor, "Image3").Visible, Ctl(floor, "Image203").Visible})

        Using cn As New SQLiteConnection(RM.Module1.SQLConnectionString)
            cn.Open()
            Call New SQLiteCommand("DELETE FROM TableGrid WHERE tablename = '1'", cn).ExecuteNonQuery()
        End Using
        Raise(floor, "Timer1_Tick")
        Assert.Equal({True, False, available}, {Ctl(floor, "Image1").Visible, Ctl(floor, "Image201").Visible, CObj(Ctl(floor, "Label1").BackColor)})
    End Sub

    ''' <summary>
    ''' A table tile on the floor opens Form53 for that table: its Load takes the waiter of the open
    ''' order, builds the menu, the first sub-menu's items and modifiers, and the waiter-copy setting.
    ''' </summary>
    <Fact>
    Public Sub TableTile_OpensTheOrderScreenForThatTable()
        FreshDatabase("UPDATE Floor SET t1 = '1'", "UPDATE Setup6 SET WaiterCopy = 1",
                      "INSERT INTO QuickSubMenuButtons (ButtonName, ButtonOrder) VALUES ('Drinks', 1)",
                      "INSERT INTO QuickButtons (ButtonPicture, ButtonName, SubMenu, ButtonOrder) VALUES ('none', 'COKE', 'Drinks', 1)",
                      "INSERT INTO Modifiers (Modifier, Menu) VALUES ('ICE', 'Drinks')",
                      "INSERT INTO TableGrid (tablename, itemno, qty, ItemID, waiter) VALUES ('1', 1, 2, 'COKE', '7')")
        RM.Module1.salesperson = "5"
        Raise(Main, "Button4_Click")

        Raise(Open("Form51"), "Image1_Click")

        Dim order = Open("Form53")
        Assert.Equal({"1", "7"}, {Ctl(order, "Text3").Text, Ctl(order, "Text4").Text})
        Assert.Equal({"Drinks", "COKE", "ICE"}, {Ctl(order, "Button17").Text, Ctl(order, "LblCom1").Text, Ctl(order, "Button6").Text})
        Assert.True(Ctl(order, "ImgChk3").Visible)
    End Sub

End Class
