Partial Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A click on Image242 reuses tile 42's picture handler instead of repeating its body. It
    ''' passes Image42 as sender and a fresh EventArgs, so the call looks like a direct click on
    ''' Image42.
    ''' </summary>
    Private Sub Image242_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image242.Click
        Image42_Click(Image42, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' The table name for tile 43 comes only from Label43.Text. Changing the caption text is
    ''' therefore enough to point this tile at a different table.
    ''' </summary>
    Private Sub Image43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image43.Click
        ' tn keeps the caption exactly as displayed, and only the copy written into Text3 is
        ' trimmed. For example, a caption of " 43 " leaves " 43 " in tn and puts "43" into Form53.
        tn = Label43.Text
        ' Naming Form53 by its class refers to the form's default instance. Repeated clicks on any
        ' tile therefore reuse one detail window rather than opening a new one each time.
        With Form53
            ' Show makes the form visible and raises its Load event the first time it is called.
            ' On later clicks the form is already shown, and this call leaves it as it is.
            .Show()
            ' Activate brings Form53 to the front and gives it focus, which matters when it is
            ' already open behind this screen.
            .Activate()
            ' Text3 is written after Show has returned, so any value Form53's Load handler puts
            ' into Text3 on first display is replaced by the chosen name. Moving this line above
            ' Show would let Load run after it.
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' A caption click does exactly what the matching picture click does. Any change to one of the
    ''' two bodies must be copied to the other, or the two targets of the same tile will behave
    ''' differently.
    ''' </summary>
    Private Sub Label43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label43.Click
        tn = Label43.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image243 forwards to Image43_Click, so it takes on whatever that handler does. The sender
    ''' and EventArgs built here are not read by that handler.
    ''' </summary>
    Private Sub Image243_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image243.Click
        Image43_Click(Image43, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Tile 44 follows the same pattern. Each handler reads only its own label, so the Label44
    ''' reference here is the only thing tying this tile to its table name.
    ''' </summary>
    Private Sub Image44_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image44.Click
        tn = Label44.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' The caption handler repeats the picture handler's steps in the same order: store the text,
    ''' show, activate, then fill Text3. Reordering them here alone would make the caption behave
    ''' differently from the picture.
    ''' </summary>
    Private Sub Label44_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label44.Click
        tn = Label44.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Because Image244 forwards to Image44_Click, any edit to that handler also changes what a
    ''' click on Image244 does.
    ''' </summary>
    Private Sub Image244_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image244.Click
        Image44_Click(Image44, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Nothing in these handlers checks the caption. An empty Label45 still opens Form53, and Text3
    ''' receives an empty string because Trim of an empty string returns an empty string.
    ''' </summary>
    Private Sub Image45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image45.Click
        tn = Label45.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Label45 repeats the tile 45 picture logic. Both handlers assign tn before touching Form53,
    ''' so tn already holds the new name when the form comes forward.
    ''' </summary>
    Private Sub Label45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label45.Click
        tn = Label45.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image245 forwards to Image45_Click, so both pictures of tile 45 lead to the same table.
    ''' </summary>
    Private Sub Image245_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image245.Click
        Image45_Click(Image45, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Clicking tile 46 overwrites tn with the latest caption, and the previous value is not kept.
    ''' After clicks on tile 45 and then tile 46, only Label46's text remains.
    ''' </summary>
    Private Sub Image46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image46.Click
        tn = Label46.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' The caption entry for tile 46 uses the same steps as the picture entry above it.
    ''' </summary>
    Private Sub Label46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label46.Click
        tn = Label46.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image246 forwards to Image46_Click, passing Image46 as sender.
    ''' </summary>
    Private Sub Image246_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image246.Click
        Image46_Click(Image46, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Tile 47's picture handler opens the detail form for the table named by Label47.
    ''' </summary>
    Private Sub Image47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image47.Click
        tn = Label47.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label47.Click
        tn = Label47.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image247 is a second click target for tile 47 and forwards to its picture handler.
    ''' </summary>
    Private Sub Image247_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image247.Click
        Image47_Click(Image47, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Trim removes leading and trailing spaces only. A caption such as "4 8" keeps its inner
    ''' space, so Text3 receives "4 8".
    ''' </summary>
    Private Sub Image48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image48.Click
        tn = Label48.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label48.Click
        tn = Label48.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image248 forwards to Image48_Click and so shares the result of tile 48's picture.
    ''' </summary>
    Private Sub Image248_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image248.Click
        Image48_Click(Image48, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Tile 49 writes Label49's caption into Form53, whatever that caption currently says.
    ''' </summary>
    Private Sub Image49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image49.Click
        tn = Label49.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label49.Click
        tn = Label49.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image249 forwards to Image49_Click.
    ''' </summary>
    Private Sub Image249_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image249.Click
        Image49_Click(Image49, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' When Form53 is already open, clicking tile 50 replaces the name in Text3 with Label50's
    ''' trimmed text. Whatever was typed there before is lost.
    ''' </summary>
    Private Sub Image50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image50.Click
        tn = Label50.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label50.Click
        tn = Label50.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image250 forwards to Image50_Click.
    ''' </summary>
    Private Sub Image250_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image250.Click
        Image50_Click(Image50, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Tile 51 uses the same store, show, activate and fill sequence as the other tiles.
    ''' </summary>
    Private Sub Image51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image51.Click
        tn = Label51.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label51.Click
        tn = Label51.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image251 forwards to Image51_Click.
    ''' </summary>
    Private Sub Image251_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image251.Click
        Image51_Click(Image51, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Tile 52 reads Label52. Pointing this handler at the wrong label would send another tile's
    ''' table name.
    ''' </summary>
    Private Sub Image52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image52.Click
        tn = Label52.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label52.Click
        tn = Label52.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image252 forwards to Image52_Click.
    ''' </summary>
    Private Sub Image252_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image252.Click
        Image52_Click(Image52, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Tile 53 repeats the pattern with Label53.
    ''' </summary>
    Private Sub Image53_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image53.Click
        tn = Label53.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label53_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label53.Click
        tn = Label53.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image253 forwards to Image53_Click.
    ''' </summary>
    Private Sub Image253_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image253.Click
        Image53_Click(Image53, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Tile 54 is the last tile whose second picture forwards to the picture handler. From tile 55
    ''' on, the second picture forwards to the caption handler instead.
    ''' </summary>
    Private Sub Image54_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image54.Click
        tn = Label54.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label54_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label54.Click
        tn = Label54.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image254 forwards to Image54_Click.
    ''' </summary>
    Private Sub Image254_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image254.Click
        Image54_Click(Image54, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' From tile 55 onward the handlers take System.Object as sender. Object is the same type, so
    ''' nothing else changes.
    ''' </summary>
    Private Sub Image55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image55.Click
        tn = Label55.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        tn = Label55.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Tile 56 sends Label56's trimmed caption to Text3.
    ''' </summary>
    Private Sub Image56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image56.Click
        tn = Label56.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label56.Click
        tn = Label56.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Tile 57 sends Label57's trimmed caption to Text3.
    ''' </summary>
    Private Sub Image57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image57.Click
        tn = Label57.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label57.Click
        tn = Label57.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Tile 58 reads Label58.
    ''' </summary>
    Private Sub Image58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image58.Click
        tn = Label58.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        tn = Label58.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Image59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image59.Click
        tn = Label59.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label59.Click
        tn = Label59.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Tile 60 reads Label60, following the same pattern as the tiles before it.
    ''' </summary>
    Private Sub Image60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image60.Click
        tn = Label60.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click
        tn = Label60.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Image61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image61.Click
        tn = Label61.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label61.Click
        tn = Label61.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Tile 62 reads Label62, following the same pattern as the tiles before it.
    ''' </summary>
    Private Sub Image62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image62.Click
        tn = Label62.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label62.Click
        tn = Label62.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Image63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image63.Click
        tn = Label63.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label63.Click
        tn = Label63.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Tile 64 reads Label64.
    ''' </summary>
    Private Sub Image64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image64.Click
        tn = Label64.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label64.Click
        tn = Label64.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Image65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image65.Click
        tn = Label65.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label65.Click
        tn = Label65.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Tile 66 is the highest tile number handled here, and it reads Label66.
    ''' </summary>
    Private Sub Image66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image66.Click
        tn = Label66.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    Private Sub Label66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label66.Click
        tn = Label66.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub

    ''' <summary>
    ''' Image155 forwards to the caption handler rather than the picture handler, passing Label55 as
    ''' sender. The two bodies are identical, so the effect matches a click on Image55.
    ''' </summary>
    Private Sub Image155_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image155.Click
        Label55_Click(Label55, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Image156 takes the same route through Label56_Click.
    ''' </summary>
    Private Sub Image156_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image156.Click
        Label56_Click(Label56, New System.EventArgs)
    End Sub

    Private Sub Image157_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image157.Click
        Label57_Click(Label57, New System.EventArgs)
    End Sub

    Private Sub Image158_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image158.Click
        Label58_Click(Label58, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Image159 takes the same route through Label59_Click.
    ''' </summary>
    Private Sub Image159_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image159.Click
        Label59_Click(Label59, New System.EventArgs)
    End Sub

    Private Sub Image160_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image160.Click
        Label60_Click(Label60, New System.EventArgs)
    End Sub

    Private Sub Image161_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image161.Click
        Label61_Click(Label61, New System.EventArgs)
    End Sub

    Private Sub Image162_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image162.Click
        Label62_Click(Label62, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Image163 takes the same route through Label63_Click.
    ''' </summary>
    Private Sub Image163_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image163.Click
        Label63_Click(Label63, New System.EventArgs)
    End Sub

    Private Sub Image164_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image164.Click
        Label64_Click(Label64, New System.EventArgs)
    End Sub

    Private Sub Image165_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image165.Click
        Label65_Click(Label65, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Image166 takes the same route through Label66_Click, the last forwarder.
    ''' </summary>
    Private Sub Image166_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image166.Click
        Label66_Click(Label66, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Every tick calls RefreshTables, independent of any click. The tick handler itself passes
    ''' nothing and does not read or change tn, so a refresh does not alter the name already sent to
    ''' Form53.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        RefreshTables()
    End Sub
End Class
