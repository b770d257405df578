' The screens that read their art through ComponentResourceManager, and Form1/Form16's My.Resources
' buttons: each opens and shows an image its designer loaded from the resources built into RM.exe.
Public Class ResourcesTests

    ''' <summary>
    ''' Each row names a form type in RM, a control that is searched for by name anywhere in that
    ''' form's control tree, and the image property to read from the control.
    ''' </summary>
    <Theory>
    <InlineData("CallerID", "Button1", "BackgroundImage")>
    <InlineData("CancelledOrders", "Button21", "Image")>
    <InlineData("Form1", "PictureBox5", "Image")>
    <InlineData("Form1", "Button10", "BackgroundImage")>
    <InlineData("Form16", "Button3", "BackgroundImage")>
    <InlineData("Form17", "ImgChk15", "Image")>
    <InlineData("Form20", "Button24", "BackgroundImage")>
    <InlineData("Form24", "ImgOpt8", "Image")>
    <InlineData("Form26", "Button19", "BackgroundImage")>
    <InlineData("Form28", "Button9", "BackgroundImage")>
    <InlineData("Form39", "Button17", "BackgroundImage")>
    <InlineData("Form4", "ImgOpt1", "Image")>
    <InlineData("Form51", "Image67", "Image")>
    <InlineData("Form52", "Button19", "BackgroundImage")>
    <InlineData("Form54", "ImgOpt7", "Image")>
    <InlineData("Form55", "ImgOpt1", "Image")>
    <InlineData("Form60", "ImgOpt1", "Image")>
    <InlineData("Form61", "PictureBox5", "Image")>
    <InlineData("Form63", "Button19", "BackgroundImage")>
    <InlineData("MercuryPay", "PictureBox2", "Image")>
    <InlineData("PCCharge", "PictureBox1", "Image")>
    <InlineData("Sales", "ImgOpt1", "Image")>
    <InlineData("XCHARGE", "Image1", "Image")>
    <InlineData("emailSetup", "ImgOpt1", "Image")>
    Public Sub FormOpensWithItsImages(form As String, control As String, imageProperty As String)
        ' The type is loaded with throwOnError True, so a misspelled form name fails with an
        ' exception instead of returning Nothing. Creating the instance runs the form's
        ' constructor, and that is where the designer code assigns the images.
        Using f As Form = CType(Activator.CreateInstance(System.Reflection.Assembly.Load("RM").GetType("RM." & form, True)), Form)
            Assert.NotNull(f.Icon)
            ' Find with searchAllChildren True also looks inside nested containers; indexing (0)
            ' throws if no control matches.
            Dim c As Control = f.Controls.Find(control, True)(0)
            ' CallByName reads the property by its name at run time, so one test covers both Image
            ' and BackgroundImage. IsType requires exactly Bitmap, so Nothing fails.
            Assert.IsType(Of Bitmap)(CallByName(c, imageProperty, CallType.Get))
        End Using
    End Sub

End Class
