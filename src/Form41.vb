' Loads and saves regional settings across three setup tables. Form41_Load reads the first row of
' the table chosen by OpenSetupNT and then the one chosen by OpenSetup6, and fills the boxes.
' Button19 checks the fields and writes them back. It writes the tax names both to the OpenSetupNT
' table and to the table OpenSetup selects. The currency is kept as a single string of three parts
' joined by " - ". That is why the parts may hold no dash: on load the string is split on dashes.
Imports System.Data.SQLite

Partial Friend Class Form41
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Regional Standards and Settings: the currency ("Country - Currency - Sign" in the shared
    ''' Setup.curency, whose third part Form1 shows as the sign), the number of decimals (2 or 3),
    ''' the tax names (tax2 "none" hides the second tax) and the tax options in the shared Setup,
    ''' the date format and whether taxes are added on top of the prices in Setup6. Form1 reads them
    ''' at its start.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form41_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        ' These are the offered choices: two or three decimals and four date patterns.
        Combo1.Items.AddRange(New Object() {"2", "3"})
        Combo2.Items.AddRange(New Object() {"MM/dd/yyyy", "dd/MM/yyyy", "dd.MM.yyyy", "yyyy-MM-dd"})

        Call OpenSetupNT()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString & " LIMIT 1", cn)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            ' The split fills the three boxes only when exactly three parts come back, each
            ' trimmed. A stored value with any other number of dashes leaves them empty.
            Dim parts() As String = dr("curency").ToString.Split("-")
            If parts.Length = 3 Then
                Text1.Text = Trim(parts(0))
                Text2.Text = Trim(parts(1))
                Text3.Text = Trim(parts(2))
            End If
            Combo1.Text = dr("decimals").ToString
            Text4.Text = dr("tax1").ToString
            Text5.Text = dr("tax2").ToString
            ' TaxCodependent here, and PostTaxInsertion below, are read straight into check boxes
            ' as booleans.
            CheckBox1.Checked = dr("TaxCodependent")
        End If
        dr.Close()
        cn.Close()

        Call OpenSetup6()
        cn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString & " LIMIT 1", cn)
        cn.Open()
        dr = cmd.ExecuteReader
        If dr.Read Then
            Combo2.Text = dr("DateFormat").ToString
            CheckBox2.Checked = dr("PostTaxInsertion")
        End If
        dr.Close()
        cn.Close()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Call Pause(0.04)
        Button19.Top = Button19.Top - 1

        For Each part As String In New String() {Text1.Text, Text2.Text, Text3.Text}
            ' A blank part, or a dash inside a part, would change the number of pieces at the next
            ' load, so the three boxes would stay empty.
            If Trim(part) = "" Or InStr(part, "-") > 0 Then
                MsgBox("Please fill in the country, the currency and its sign, without dashes!", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
        Next
        If Trim(Combo1.Text) = "" Or Trim(Text4.Text) = "" Then
            MsgBox("Please choose the decimals and name tax 1!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' A blank second tax name is stored as none, not as empty text.
        If Trim(Text5.Text) = "" Then Text5.Text = "none"

        Call OpenSetupNT()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        ' The UPDATE has no WHERE clause, so every row of this table gets the same values.
        Dim cmd As New SQLiteCommand("UPDATE " & TableString & " SET curency = @curency, decimals = @decimals, tax1 = @tax1, tax2 = @tax2, TaxCodependent = @TaxCodependent", cn)
        cmd.Parameters.AddWithValue("@curency", Trim(Text1.Text) & " - " & Trim(Text2.Text) & " - " & Trim(Text3.Text))
        cmd.Parameters.AddWithValue("@decimals", CInt(Combo1.Text))
        cmd.Parameters.AddWithValue("@tax1", Trim(Text4.Text))
        cmd.Parameters.AddWithValue("@tax2", Trim(Text5.Text))
        cmd.Parameters.AddWithValue("@TaxCodependent", CheckBox1.Checked)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()

        ' The custom item (Form1 Button9) reads the tax names from this station's Setup.
        Call OpenSetup()
        cn = New SQLiteConnection(SQLConnectionString)
        ' Only the two tax names are copied here, again to every row of that table.
        cmd = New SQLiteCommand("UPDATE " & TableString & " SET tax1 = @tax1, tax2 = @tax2", cn)
        cmd.Parameters.AddWithValue("@tax1", Trim(Text4.Text))
        cmd.Parameters.AddWithValue("@tax2", Trim(Text5.Text))
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()

        Call OpenSetup6()
        cn = New SQLiteConnection(SQLConnectionString)
        ' The date pattern is saved as Combo2's text, such as dd.MM.yyyy, together with the
        ' tax-on-top choice.
        cmd = New SQLiteCommand("UPDATE " & TableString & " SET DateFormat = @DateFormat, PostTaxInsertion = @PostTaxInsertion", cn)
        cmd.Parameters.AddWithValue("@DateFormat", Trim(Combo2.Text))
        cmd.Parameters.AddWithValue("@PostTaxInsertion", CheckBox2.Checked)
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Close()

        ' Nothing in the running program changes here. The values are read from the tables at the
        ' next start.
        MsgBox("The settings were saved. They take effect at the next start of the program.", MsgBoxStyle.Information, "Regional Standards and Settings")
    End Sub
End Class
