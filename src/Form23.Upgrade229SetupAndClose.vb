#Region "Imports"
Imports System.Data.OleDb
Imports System.Data.SQLite
#End Region
Partial Friend Class Form23
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Copies every Markup row from the Access file into SQLite, then empties the Access Markup
	''' table. Called by supplier(); ends by calling customer() to continue the chain.
	''' </summary>
	Private Sub markup()

		Dim strcn As String
		Dim cmd As ADODB.Command
		Dim cn As SQLiteConnection
		Dim adocn As ADODB.Connection
		adocn = New ADODB.Connection
		cmd = New ADODB.Command
		Dim dr1 As SQLiteDataReader
		Dim table As DataTable
		Dim recordSet As New ADODB.Recordset

		' The SQLite file is found through Application.StartupPath, so RM.db3 must sit beside the
		' running executable. The connection stays open through the whole insert loop.
		cn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
		Dim cmd1 As New SQLiteCommand("SELECT * FROM Markup", cn)
		cn.Open()
		Try
		dr1 = cmd1.ExecuteReader()

		' DSN-less ODBC string: the relative Dbq file name rm229.mdb is looked up in DefaultDir
		' C:\POS, so the source location is fixed whatever folder the program runs from.
		strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
		'Open the Access Database..........

		adocn.Open(strcn)
		'Execute the Query here........

		recordSet = adocn.Execute("SELECT * FROM Markup")
		' OleDbDataAdapter.Fill has an overload that takes an ADO Recordset and loads its rows
		' into a DataTable. The adapter needs no connection or command of its own for this.
		table = New DataTable()
		Using da As New OleDbDataAdapter
			da.Fill(table, recordSet)
		End Using
		Dim tx As SQLiteTransaction = cn.BeginTransaction()
		For Each r As DataRow In table.Rows
			' A new command is built for each row and disposed by the Using block. One transaction
			' wraps the loop, so if row 3 of 10 fails, rows 1 and 2 do not stay in SQLite.
			Dim cmds As New SQLiteCommand("INSERT INTO Markup (Class,tax,tax2) VALUES (@Class, @tax, @tax2)", cn)
			Using cmds
				cmds.Parameters.AddWithValue("@Class", r("Class"))
				cmds.Parameters.AddWithValue("@tax", r("tax"))
				cmds.Parameters.AddWithValue("@tax2", r("tax2"))
				cmds.ExecuteNonQuery()
			End Using
			k = k + 1
		Next
		tx.Commit()

		' Set once, after the loop. With k at 12 before this table and 4 Markup rows copied, it
		' reads "Status: 16 records copied...".
		Label11.Text = "Status: " & k & " records copied..."

		' Reached only when every insert succeeded. An exception in the loop skips this delete,
		' and the Access rows stay in place.
		recordSet = adocn.Execute("DELETE FROM Markup")
		Finally
		If adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
		If dr1 IsNot Nothing Then dr1.Close()
		cn.Close()
		End Try
		recordSet = Nothing
		cmd = Nothing
		adocn = Nothing


		' The MsgBox blocks until the user dismisses it. The next table's copy starts only after
		' that.
		MsgBox("Table 5 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
		' Each step calls the next from inside itself, so the whole migration runs as one nested
		' call chain. An unhandled error in any step stops every later step.
		customer()
	End Sub
	''' <summary>
	''' Copies the Access Setup rows into SQLite and starts the chain as table 1, handing on to
	''' invoice(). Unlike markup, it clears the SQLite table first and leaves the Access rows in
	''' place.
	''' </summary>
	Private Sub setup()

		Dim strcn As String
		Dim cmd As ADODB.Command
		Dim cn As SQLiteConnection
		Dim adocn As ADODB.Connection
		adocn = New ADODB.Connection
		cmd = New ADODB.Command
		Dim dr1 As SQLiteDataReader
		Dim dbver As String
		Dim table As DataTable
		Dim recordSet As New ADODB.Recordset

		cn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
		Dim cmd1 As New SQLiteCommand("SELECT * FROM Setup", cn)
		cn.Open()
		Try
		dr1 = cmd1.ExecuteReader()
		' If SQLite Setup has several rows, the dbver of the last one read wins. With no rows,
		' dbver keeps its initial value.
		While dr1.Read
			dbver = dr1("dbver").ToString
		End While

		strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
		'Open the Access Database..........

		adocn.Open(strcn)
		'Execute the Query here........

		recordSet = adocn.Execute("SELECT * FROM Setup")
		table = New DataTable()
		Using da As New OleDbDataAdapter
			da.Fill(table, recordSet)
		End Using
		' Runs while dr1 is still open on the same connection. This wipes the existing SQLite
		' Setup rows, so the copied Access rows replace them rather than adding to them.
		cmd1 = New SQLiteCommand("DELETE FROM Setup", cn)
		cmd1.ExecuteNonQuery()
		For Each r As DataRow In table.Rows
			' Every column comes from the Access row except dbver, which carries over the value
			' read from SQLite above. The SQLite schema version therefore survives the
			' replacement.
			Dim cmds As New SQLiteCommand("INSERT INTO Setup (CompanyName,companyphone,companyaddress,Managerpass,register,location,Printer ,custinfo ,barcode ,endmsg ,endmsg2 ,endmsg3,Curency ,printeroff ,logo ,drawer, cashdrawerstring ,barcodefont,tax1,tax2, invnum, CustNum ,ReceiptPrinter ,ReportsPrinter, BarcodePrinter,bDayNote ,bDayNoteDays,horizontalreceiptmargin ,decimals,PolePORT, PoleChars,CCProcessing, ScalePort,TaxCodependent, KitchenPrinter, BarPrinter, backup1, dbver) VALUES (@CompanyName, @companyphone, @companyaddress, @Managerpass, @register, @location, @Printer , @custinfo , @barcode , @endmsg , @endmsg2 , @endmsg3, @Curency , @printeroff , @logo , @drawer, @cashdrawerstring , @barcodefont, @tax1, @tax2, @invnum, @CustNum , @ReceiptPrinter , @ReportsPrinter, @BarcodePrinter, @bDayNote , @bDayNoteDays, @horizontalreceiptmargin , @decimals, @PolePORT, @PoleChars, @CCProcessing, @ScalePort, @TaxCodependent, @KitchenPrinter, @BarPrinter, @backup1, @dbver)", cn)
			Using cmds
				cmds.Parameters.AddWithValue("@CompanyName", r("CompanyName"))
				cmds.Parameters.AddWithValue("@companyphone", r("companyphone"))
				cmds.Parameters.AddWithValue("@companyaddress", r("companyaddress"))
				cmds.Parameters.AddWithValue("@Managerpass", r("Managerpass"))
				cmds.Parameters.AddWithValue("@register", r("register"))
				' DataRow column lookup is case-insensitive when no two columns differ only by
				' case, so "Location" and "ScalePORT" match however Access spells them.
				cmds.Parameters.AddWithValue("@location", r("Location"))
				cmds.Parameters.AddWithValue("@Printer", r("Printer"))
				cmds.Parameters.AddWithValue("@custinfo", r("custinfo"))
				cmds.Parameters.AddWithValue("@barcode", r("barcode"))
				cmds.Parameters.AddWithValue("@endmsg", r("endmsg"))
				cmds.Parameters.AddWithValue("@endmsg2", r("endmsg2"))
				cmds.Parameters.AddWithValue("@endmsg3", r("endmsg3"))
				cmds.Parameters.AddWithValue("@Curency", r("Curency"))
				cmds.Parameters.AddWithValue("@printeroff", r("printeroff"))
				cmds.Parameters.AddWithValue("@logo", r("logo"))
				cmds.Parameters.AddWithValue("@drawer", r("drawer"))
				cmds.Parameters.AddWithValue("@cashdrawerstring", r("cashdrawerstring"))
				cmds.Parameters.AddWithValue("@barcodefont", r("barcodefont"))
				cmds.Parameters.AddWithValue("@tax1", r("tax1"))
				cmds.Parameters.AddWithValue("@tax2", r("tax2"))
				cmds.Parameters.AddWithValue("@invnum", r("invnum"))
				cmds.Parameters.AddWithValue("@CustNum", r("CustNum"))
				cmds.Parameters.AddWithValue("@ReceiptPrinter", r("ReceiptPrinter"))
				cmds.Parameters.AddWithValue("@ReportsPrinter", r("ReportsPrinter"))
				cmds.Parameters.AddWithValue("@BarcodePrinter", r("BarcodePrinter"))
				cmds.Parameters.AddWithValue("@bDayNote", r("bDayNote"))
				cmds.Parameters.AddWithValue("@bDayNoteDays", r("bDayNoteDays"))
				cmds.Parameters.AddWithValue("@horizontalreceiptmargin", r("horizontalreceiptmargin"))
				cmds.Parameters.AddWithValue("@decimals", r("decimals"))
				cmds.Parameters.AddWithValue("@PolePORT", r("PolePORT"))
				cmds.Parameters.AddWithValue("@PoleChars", r("PoleChars"))
				cmds.Parameters.AddWithValue("@CCProcessing", r("CCProcessing"))
				cmds.Parameters.AddWithValue("@ScalePort", r("ScalePORT"))
				cmds.Parameters.AddWithValue("@TaxCodependent", r("TaxCodependent"))
				cmds.Parameters.AddWithValue("@KitchenPrinter", r("KitchenPrinter"))
				cmds.Parameters.AddWithValue("@BarPrinter", r("BarPrinter"))
				' The Access column is backup; it is stored in the SQLite column backup1.
				cmds.Parameters.AddWithValue("@backup1", r("backup"))
				' The same dbver goes into every inserted row. With one Access row and dbver "7"
				' read before the delete, the new row holds "7".
				cmds.Parameters.AddWithValue("@dbver", dbver)
				cmds.ExecuteNonQuery()
			End Using
			k = k + 1
		Next

		Label11.Text = "Status: " & k & " records copied..."

		' No DELETE is sent to Access for Setup, so the source table keeps its rows.
		adocn.Close()
		recordSet = Nothing
		cmd = Nothing
		adocn = Nothing

		dr1.Close()
		cn.Close()
		Catch
			If dr1 IsNot Nothing Then dr1.Close()
			If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
			cn.Close()
			Throw
		End Try

		' Table 1 of 28. The counter in this text is fixed per method, not computed from k.
		MsgBox("Table 1 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

		invoice()
	End Sub
	''' <summary>
	''' Copies four Supplier columns from Access into SQLite, then empties the Access Supplier
	''' table. Hands on to markup().
	''' </summary>
	Private Sub supplier()

		Dim strcn As String
		Dim cmd As ADODB.Command
		Dim cn As SQLiteConnection
		Dim adocn As ADODB.Connection
		adocn = New ADODB.Connection
		cmd = New ADODB.Command
		Dim dr1 As SQLiteDataReader
		Dim table As DataTable
		Dim recordSet As New ADODB.Recordset

		cn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
		Dim cmd1 As New SQLiteCommand("SELECT * FROM Supplier", cn)
		cn.Open()
		Try
		dr1 = cmd1.ExecuteReader()

		strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
		'Open the Access Database..........

		adocn.Open(strcn)
		'Execute the Query here........

		recordSet = adocn.Execute("SELECT * FROM Supplier")
		table = New DataTable()
		Using da As New OleDbDataAdapter
			da.Fill(table, recordSet)
		End Using
		Dim tx As SQLiteTransaction = cn.BeginTransaction()
		For Each r As DataRow In table.Rows
			' Only supplierweb, supplierservice, Comments and supplierid are copied. Any other
			' SQLite supplier columns are left to their defaults.
			Dim cmds As New SQLiteCommand("INSERT INTO supplier (supplierweb,supplierservice,Comments,supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", cn)
			Using cmds
				cmds.Parameters.AddWithValue("@supplierweb", r("supplierweb"))
				cmds.Parameters.AddWithValue("@supplierservice", r("supplierservice"))
				cmds.Parameters.AddWithValue("@Comments", r("Comments"))
				cmds.Parameters.AddWithValue("@supplierid", r("supplierid"))
				cmds.ExecuteNonQuery()
			End Using
			k = k + 1
		Next
		tx.Commit()

		Label11.Text = "Status: " & k & " records copied..."

		' As in markup, this delete runs only after every row was inserted without error.
		recordSet = adocn.Execute("DELETE FROM Supplier")
		adocn.Close()
		recordSet = Nothing
		cmd = Nothing
		adocn = Nothing
		dr1.Close()
		cn.Close()
		Catch
			If dr1 IsNot Nothing Then dr1.Close()
			If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
			cn.Close()
			Throw
		End Try


		' Table 4 of 28, followed by markup as table 5.
		MsgBox("Table 4 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")
		markup()
	End Sub
	Private Sub Form23_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CenterForm(Me)
	End Sub
	''' <summary>
	''' Moves the button down one pixel and back around a Pause call, then closes this form and
	''' brings Form1 to the front.
	''' </summary>
	Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
		Button24.Top = Button24.Top + 1
		Pause(0.04)
		Button24.Top = Button24.Top - 1
		Me.Close()
		Form1.Show()
		Form1.Activate()
	End Sub
	''' <summary>
	''' Replaces the SQLite setup2 button layout with the Access rows: each row carries menu, page
	''' and seventeen bp/Button pairs. Hands on to waitlist(). The Access setup2 table is not
	''' emptied.
	''' </summary>
	Private Sub setup2()

		Dim strcn As String
		Dim cmd As ADODB.Command
		Dim cn As SQLiteConnection
		Dim adocn As ADODB.Connection
		adocn = New ADODB.Connection
		cmd = New ADODB.Command
		Dim dr1 As SQLiteDataReader
		Dim table As DataTable
		Dim recordSet As New ADODB.Recordset

		cn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
		Dim cmd1 As New SQLiteCommand("SELECT * FROM setup2", cn)
		cn.Open()
		Try
		dr1 = cmd1.ExecuteReader()

		strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
		'Open the Access Database..........

		adocn.Open(strcn)
		'Execute the Query here........

		recordSet = adocn.Execute("SELECT * FROM setup2")
		table = New DataTable()
		Using da As New OleDbDataAdapter
			da.Fill(table, recordSet)
		End Using
		' Clears SQLite Setup2 before the copy, so running this step twice yields the Access rows
		' once rather than duplicates.
		cmd1 = New SQLiteCommand("DELETE FROM Setup2", cn)
		cmd1.ExecuteNonQuery()
		For Each r As DataRow In table.Rows
			' Column names match one-to-one between the two databases. Adding a button slot means
			' extending the column list, the VALUES list and the parameter calls below together.
			Dim cmds As New SQLiteCommand("INSERT INTO setup2 (menu,page,bp1,bp2,bp3,bp4,bp5,bp6,bp7,bp8,bp9,bp10,bp11,bp12,bp13,bp14,bp15,bp16,bp17,Button1,Button2,Button3,Button4,Button5,Button6,Button7, Button8,Button9,Button10,Button11,Button12,Button13,Button14,Button15,Button16,Button17) VALUES (@menu,@page,@bp1,@bp2,@bp3,@bp4,@bp5,@bp6,@bp7,@bp8,@bp9,@bp10,@bp11,@bp12,@bp13,@bp14,@bp15,@bp16,@bp17,@Button1,@Button2,@Button3,@Button4,@Button5,@Button6,@Button7,@Button8,@Button9,@Button10,@Button11,@Button12,@Button13,@Button14,@Button15,@Button16,@Button17)", cn)
			Using cmds
				cmds.Parameters.AddWithValue("@menu", r("menu"))
				cmds.Parameters.AddWithValue("@page", r("page"))
				cmds.Parameters.AddWithValue("@bp1", r("bp1"))
				cmds.Parameters.AddWithValue("@bp2", r("bp2"))
				cmds.Parameters.AddWithValue("@bp3", r("bp3"))
				cmds.Parameters.AddWithValue("@bp4", r("bp4"))
				cmds.Parameters.AddWithValue("@bp5", r("bp5"))
				cmds.Parameters.AddWithValue("@bp6", r("bp6"))
				cmds.Parameters.AddWithValue("@bp7", r("bp7"))
				cmds.Parameters.AddWithValue("@bp8", r("bp8"))
				cmds.Parameters.AddWithValue("@bp9", r("bp9"))
				cmds.Parameters.AddWithValue("@bp10", r("bp10"))
				cmds.Parameters.AddWithValue("@bp11", r("bp11"))
				cmds.Parameters.AddWithValue("@bp12", r("bp12"))
				cmds.Parameters.AddWithValue("@bp13", r("bp13"))
				cmds.Parameters.AddWithValue("@bp14", r("bp14"))
				cmds.Parameters.AddWithValue("@bp15", r("bp15"))
				cmds.Parameters.AddWithValue("@bp16", r("bp16"))
				cmds.Parameters.AddWithValue("@bp17", r("bp17"))
				cmds.Parameters.AddWithValue("@Button1", r("Button1"))
				cmds.Parameters.AddWithValue("@Button2", r("Button2"))
				cmds.Parameters.AddWithValue("@Button3", r("Button3"))
				cmds.Parameters.AddWithValue("@Button4", r("Button4"))
				cmds.Parameters.AddWithValue("@Button5", r("Button5"))
				cmds.Parameters.AddWithValue("@Button6", r("Button6"))
				cmds.Parameters.AddWithValue("@Button7", r("Button7"))
				cmds.Parameters.AddWithValue("@Button8", r("Button8"))
				cmds.Parameters.AddWithValue("@Button9", r("Button9"))
				cmds.Parameters.AddWithValue("@Button10", r("Button10"))
				cmds.Parameters.AddWithValue("@Button11", r("Button11"))
				cmds.Parameters.AddWithValue("@Button12", r("Button12"))
				cmds.Parameters.AddWithValue("@Button13", r("Button13"))
				cmds.Parameters.AddWithValue("@Button14", r("Button14"))
				cmds.Parameters.AddWithValue("@Button15", r("Button15"))
				cmds.Parameters.AddWithValue("@Button16", r("Button16"))
				cmds.Parameters.AddWithValue("@Button17", r("Button17"))
				cmds.ExecuteNonQuery()
			End Using
			k = k + 1
		Next

		Label11.Text = "Status: " & k & " records copied..."

		adocn.Close()
		recordSet = Nothing
		cmd = Nothing
		adocn = Nothing
		dr1.Close()
		cn.Close()
		Catch
			If dr1 IsNot Nothing Then dr1.Close()
			If adocn IsNot Nothing AndAlso adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
			cn.Close()
			Throw
		End Try


		' Table 8 of 28. waitlist follows as table 9.
		MsgBox("Table 8 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

		waitlist()

	End Sub
	''' <summary>
	''' Copies the waiting list (Date1, Time1, Name, Comments) from Access into SQLite. It then
	''' empties the Access waitlist and hands on to modifierbuttons().
	''' </summary>
	Private Sub waitlist()

		Dim strcn As String
		Dim cmd As ADODB.Command
		Dim cn As SQLiteConnection
		Dim adocn As ADODB.Connection
		adocn = New ADODB.Connection
		cmd = New ADODB.Command
		Dim dr1 As SQLiteDataReader
		Dim table As DataTable
		Dim recordSet As New ADODB.Recordset

		cn = New SQLiteConnection("Data Source=" & Application.StartupPath & "\RM.db3;Password=rm321")
		Dim cmd1 As New SQLiteCommand("SELECT * FROM waitlist", cn)
		cn.Open()
		Try
		dr1 = cmd1.ExecuteReader()

		strcn = "Driver={Microsoft Access Driver (*.mdb)};Dbq=rm229.mdb;DefaultDir=C:\POS;Uid=Admin;Pwd=rm321;"
		'Open the Access Database..........

		adocn.Open(strcn)
		'Execute the Query here........

		recordSet = adocn.Execute("SELECT * FROM waitlist")
		table = New DataTable()
		Using da As New OleDbDataAdapter
			da.Fill(table, recordSet)
		End Using
		Dim tx As SQLiteTransaction = cn.BeginTransaction()
		For Each r As DataRow In table.Rows
			' SQLite waitlist is not cleared first, so any rows already there remain alongside the
			' copied ones.
			Dim cmds As New SQLiteCommand("INSERT INTO waitlist (Date1,Time1,Name,Comments) VALUES (@Date1, @Time1, @Name, @Comments)", cn)
			Using cmds
				' Values go over as the DataTable holds them, so Date1 and Time1 keep whatever
				' types the Access fill gave them. The SQLite column affinity decides how they are
				' stored.
				cmds.Parameters.AddWithValue("@Date1", r("Date1"))
				cmds.Parameters.AddWithValue("@Time1", r("Time1"))
				cmds.Parameters.AddWithValue("@Name", r("Name"))
				cmds.Parameters.AddWithValue("@Comments", r("Comments"))
				cmds.ExecuteNonQuery()
			End Using
			k = k + 1
		Next
		tx.Commit()

		Label11.Text = "Status: " & k & " records copied..."

		' Skipped if any insert threw, which leaves the Access waiting list intact for another
		' attempt.
		recordSet = adocn.Execute("DELETE FROM waitlist")
		Finally
		If adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
		If dr1 IsNot Nothing Then dr1.Close()
		cn.Close()
		End Try
		recordSet = Nothing
		cmd = Nothing
		adocn = Nothing


		MsgBox("Table 9 of 28 was copied succesfully, moving on to the next table now.", MsgBoxStyle.Information, "Information")

		' The chain continues past table 9. The form returns control to the user only when the
		' last chained step finishes.
		modifierbuttons()


	End Sub

End Class
