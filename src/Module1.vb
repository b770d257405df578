Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Management
Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Holds the point-of-sale program's shared state as public module fields, together with the
''' routines that choose database tables, drive the printers and finish a sale. Each OpenX sub only
''' points SQLConnectionString, SqlCommandString and TableString at one table, either at dbpath or
''' in RM.db3 beside the executable. A caller must therefore run the matching OpenX immediately
''' before building its SQLite connection and command from those fields. The PrintSet subs aim the
''' single SharePrinter.Printer at a device. A header, the item lines and one of the footers then
''' draw onto it, passing Line1, currY, tx, tx2 and gt between them. A sale runs from chargeit
''' through CustomerInfo into FinishSale, which writes the Invoice and cross rows, prints, zeroes
''' the sales grid quantities and resets the per-sale globals.
''' </summary>
Module Module1
#Region "Variable Declarations"
    'global timer variables and function
    Declare Function SetTimer Lib "user32" (ByVal hwnd As Integer, ByVal nIDEvent As Integer, ByVal uElapse As Integer, ByVal lpTimerFunc As Integer) As Integer
    ''' <summary>
    ''' Ends the one-shot timer inside TimerProc, so the callback runs only once per SetTimer call.
    ''' </summary>
    Private Declare Function KillTimer Lib "user32" (ByVal hwnd As Integer, ByVal nIDEvent As Integer) As Integer
    ''' <summary>
    ''' Sends a window message directly to a handle; TimerProc uses it to change an edit control's
    ''' password character.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Object) As Integer
    'the SetWindowPos API is used to force a form to be always on top
    Declare Function SetWindowPos Lib "user32" _
    (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, _
    ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, _
    ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' SetWindowPos flags that keep the window's current position and size, so the call changes
    ''' only its Z-order. SetTopMostWindow combines them.
    ''' </summary>
    Public Const SWP_NOMOVE As Short = &H2S
    Public Const SWP_NOSIZE As Short = &H1S
    Public Const FLAGS As Boolean = SWP_NOMOVE Or SWP_NOSIZE
    ''' <summary>
    ''' Insert-after handles for SetWindowPos. -1 puts the window in the always-on-top group and -2
    ''' takes it out again.
    ''' </summary>
    Public Const HWND_TOPMOST As Short = -1
    Public Const HWND_NOTOPMOST As Short = -2

    ''' <summary>
    ''' Edit-control message whose wParam is the character shown in place of each typed character.
    ''' </summary>
    Private Const EM_SETPASSWORDCHAR As Integer = 204
    ''' <summary>
    ''' Finds a top-level window by class and title; TimerProc uses it to locate the input dialog,
    ''' and FindWindowEx then finds that dialog's child edit box.
    ''' </summary>
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    '****************************
    'public variables used for the input boxes (see PassInputBox1 function at the end of this module as well as CashCollectionBox)
    '****************************
    Public Const NV_inputbox = &H5000 'not valid window: this is used in passinputbox1
    '****************************


    Public SQLConnectionString As String
    ''' <summary>
    ''' Set by every OpenX sub. SqlCommandString selects all rows of one table, and TableString
    ''' holds that table's name for callers that build their own INSERT, UPDATE, DELETE or COUNT
    ''' text. The next OpenX call overwrites both, so read them straight after the call that set
    ''' them.
    ''' </summary>
    Public SqlCommandString As String
    Public TableString As String
    ''' <summary>
    ''' Register name, trimmed before it is written to the invoice row and printed as Register ID in
    ''' the receipt headers.
    ''' </summary>
    Public register As String
    ''' <summary>
    ''' Path of the main database file used by most OpenX subs. The remaining subs use RM.db3 in the
    ''' application folder instead.
    ''' </summary>
    Public dbpath As String
    ''' <summary>
    ''' Invoice number written by FinishSale to the Invoice and cross rows and printed by the
    ''' headers. ReceiptHeaderNoKick overwrites it on tip receipts.
    ''' </summary>
    Public invoiceid As String
    ''' <summary>
    ''' Trimmed and stored in the invoice's locationorsource column.
    ''' </summary>
    Public location1 As String
    ''' <summary>
    ''' Tested in the order charge1, charge2, charge3 by chargeit to choose which of Form50Text1,
    ''' Form50Text2 or Form50Text3 is sent to the processor form. When none is set, the sale is
    ''' completed as a non-card payment.
    ''' </summary>
    Public charge1, charge3, charge2 As Boolean

    Public AutoComplete As Boolean
    Public tn As String 'table # string
    Public dscnt As String 'discount amount
    Public sign As String 'currency symbol
    Public logo As String
    Public currency1 As String 'name of currency
    Public db As DAO.Database
    Public table As DAO.Recordset
    ''' <summary>
    ''' Identity of the logged-in employee. ResetSalesPerson copies these back into salesperson,
    ''' EmpFN and EmpLN after every sale, undoing any per-sale override.
    ''' </summary>
    Public LoggedInSalesperson As String
    Public LoggedInEmpFN As String
    Public LoggedInEmpLN As String
    ''' <summary>
    ''' Written into the invoice row. When it is "none" or empty, the receipt headers skip the
    ''' Employee line.
    ''' </summary>
    Public salesperson As String, sn As String 'sn-salesperson number
    ''' <summary>
    ''' Stored on every cross row of the sale. The footer prints the Customer ID block only when
    ''' this is not 0, and CustomerInfo fills it before calling FinishSale.
    ''' </summary>
    Public customerid As Integer
    ''' <summary>
    ''' Set by CreditReprint just before it triggers the Form15 reprint.
    ''' </summary>
    Public creprint As Boolean
    ''' <summary>
    ''' Printer name that receives the drawer-kick bytes from KickDrawer. FinishSale skips the kick
    ''' when this is "none".
    ''' </summary>
    Public drawer As String
    ''' <summary>
    ''' Payment method text. "Cash" exactly adds the collected and change lines, and a "CC" pair
    ''' near its start adds a signature line and can trigger a credit reprint.
    ''' </summary>
    Public payment As String

    ''' <summary>
    ''' Filled by the Form44 dialog before it closes, then returned by msgboxYN.
    ''' </summary>
    Public msgboxYNresult As String
    ''' <summary>
    ''' Cash collected. chargeit reads it from Form50.Text4, FinishSale shows amtcol minus the total
    ''' as change, and ReceiptFooter prints it and then resets it to 0.
    ''' </summary>
    Public amtcol As Single
    ''' <summary>
    ''' bii receives the invnum counter read by ReceiptHeaderNoKick before it prints invnum + 1.
    ''' </summary>
    Public ibv As Object, bii As Integer
    Public cashdrawerstring As String
    'for debug/demo version only
    Public DEMO As Boolean
    'for setup form only-for changing date format
    Public DateFormat As String

    ''' <summary>
    ''' Single return slot shared by inputbox1, PassInputBox1 and CashCollectionBox. Whichever
    ''' dialog closed last decides the value, so read it right after the call.
    ''' </summary>
    Public inputbox1Result As String
    Public PostTaxInsertion As Boolean
    ''' <summary>
    ''' Loaded from the Setup tax1 column by PrntTblRcpt and used as the label in front of tx on
    ''' every receipt style.
    ''' </summary>
    Public taxname1 As String 'used for Service tax
    ''' <summary>
    ''' Line1 is the dash rule that a header builds to fit the printable width; the footers print it
    ''' again, so a header must run first. taxname2 equal to "none" after trimming hides the second
    ''' tax line.
    ''' </summary>
    Public Line1, taxname2 As String
    ''' <summary>
    ''' currY remembers the row where a label was printed, so the right-aligned amount can be drawn
    ''' back on that same row. tx2 is the second tax amount, shown only when taxname2 is not "none".
    ''' </summary>
    Public currY, tx2 As Single
    Public tx As Single 'used as tax amount
    ''' <summary>
    ''' Rounded to Decimals1 places when it is copied from Form1.Text5; ReceiptReprint instead reads
    ''' back the stored value.
    ''' </summary>
    Public gt As Single 'used as grand total amount

    ''' <summary>
    ''' Three closing message lines, each centred separately by ReceiptFooter and TipReceiptFooter.
    ''' </summary>
    Public endmsg2 As String
    Public endmsg As String
    Public endmsg3 As String
    ''' <summary>
    ''' ReceiptPrintSet applies the receipt font and size. KitchenPrintSet and BarPrintSet read
    ''' their font from Setup6 rather than these fields.
    ''' </summary>
    Public ReceiptFontName As String 'receipt printer
    Public KitchenBarFontName As String 'bar and kitchen printer
    Public ReceiptFontSize, KitchenBarFontSize As Single
    Public ChangeDue As Single
    ''' <summary>
    ''' For a cash payment, True prints RefundAmt as Change Due in place of the collected and change
    ''' lines.
    ''' </summary>
    Public RefundPrint As Boolean
    Public CnclChck As Boolean
    Public demo1 As Boolean
    Public table1 As String
    Public RefundAmt As Single
    Public LogIn As String

    Public Ver As String
    ''' <summary>
    ''' Cleared by FinishSale at the end of every sale.
    ''' </summary>
    Public TipReceiptHeader As Boolean
    ''' <summary>
    ''' When True, ReceiptHeaderNoKick reloads the invoice number and stamps the current date and
    ''' time, and CreditReprint skips its reprint. CreditReprint and FinishSale both set it back to
    ''' False.
    ''' </summary>
    Public TipReceiptFooterVar As Boolean
    Public bDayNote As Boolean 'turn on and turn off the birthday date type
    Public bDayNoteDays As Short
    Public Tip As Single
    ''' <summary>
    ''' Every print position uses ScaleWidth minus Hpm percent minus 86 as the usable width. For
    ''' example, ScaleWidth 4000 and Hpm 10 give 4000 - 400 - 86 = 3514.
    ''' </summary>
    Public Hpm As Short 'horizontal printing margins as % 
    ''' <summary>
    ''' Number of decimals passed to FormatNumber for every money amount, both on screen and on
    ''' paper.
    ''' </summary>
    Public Decimals1 As Short ' number of decimals for money calculations
    ''' <summary>
    ''' KickDrawer sends bytes only when Output1 is exactly "dec". PolePORT, trimmed and compared
    ''' case-insensitively, equal to "none" skips the pole display.
    ''' </summary>
    Public Output1, PolePORT As String 'output device port,numeric value id, output device priner friendly name, Port for pole display device
    Public PoleChars As Short 'number of chars for pole display
    Public ReceiptLogo As Boolean 'initiate receipt logo
    ''' <summary>
    ''' chargeit compares this with exact, case-sensitive names, and any value it does not recognise
    ''' opens ChangeProcessor. FinishSale's credit reprint needs it to be something other than
    ''' "none".
    ''' </summary>
    Public CCProcessing As String 'type of cc processing X-Charge, etc.
    ''' <summary>
    ''' When it is not blank, FinishSale stores it in the invoice row. It is cleared at the end of
    ''' every sale.
    ''' </summary>
    Public MultiPayAmnts As String 'used to keep track of mutiple payment amounts
    Public ScalePORT As String

    ''' <summary>
    ''' When True, ReceiptHeaderNoKick leaves out the invoice number and prints the current date and
    ''' time.
    ''' </summary>
    Public TableReceipt As Boolean 'make 1 boolean to tell it to print to receipt table or regular if False
    Public TaxCodependent As Boolean 'store the requirement to add tax after or before depending on state law
    Public ForcedReprint As Boolean 'force the PrntTblRcpt() to print from the form table grid to a receipt table and not regular
    Public AutoCompleteSetting As Boolean
    ''' <summary>
    ''' When True, FinishSale skips the kitchen and bar slips and removes the table's stored lines
    ''' through DeleteFromTable. FromTableNo is the tablename value those lines are matched on.
    ''' </summary>
    Public FromTable As Boolean
    Public FromTableNo As String
    Public DBPathString As String 'is the DB path for it to be used by the SQLConnectionString variable
    Public ChangeDBpath As Boolean 'to Know if the DB type to open has changed, then to close the main form and reopen it to use the new path
    Public SmallScreen As String 'enable this feature to let the config know if it needs to shrink the screen for small 10" screens

    ''' <summary>
    ''' Amounts chosen by charge1, charge2 or charge3 and put into the processor form's amount box.
    ''' They must be numeric text for FormatNumber.
    ''' </summary>
    Public Form50Text1 As String 'containers for form50 text properties
    Public Form50Text2 As String
    Public Form50Text3 As String
    Public Refund As Boolean
    Public UpgradeFrom As String
    Public ModemPort As String 'PortName where the modem will be listening For events
    Public ModemATCommand1, ModemATCommand2 As String 'for keeping modem events at port open


    Public SignatureCaptureDevice As Boolean
    ''' <summary>
    ''' Printed as "# of Items" in ReceiptFooter. PrntTblRcpt and FinishSale set it back to 0.
    ''' </summary>
    Public QtyTotal As Integer 'the total qty for all items
    Public BlackListResult As Boolean


    ''' <summary>
    ''' Makes ReceiptFooter build the subtotal from the stored gt, tx and tx2 instead of the Form1
    ''' boxes. The footer clears it straight after use.
    ''' </summary>
    Public ReceiptReprint As Boolean 'I need to know if this is a receipt reprint
    Public PrinterPaperWidthOldWay As Single
    Public DoMaintenance As Boolean
    ''' <summary>
    ''' FinishSale sends kitchen or bar slips only when the matching printer flag is True.
    ''' </summary>
    Public ReceiptPrinterPresent As Boolean 'do we have a receipt printer
    Public BarPrinterPresent As Boolean 'do we have a bar printer
    Public KitchenPrinterPresent As Boolean 'do we have a kitchen printer
    Public PrintingPassedOK As Boolean 'to check to see iif presently, there is an print error
    'receipt table cell positions
    Public TipLineOnTblRcpt As Boolean 'The tip line on the table receipts
    Public EmvReceipt As String 'get the boolean of the emv status
    Public EMV As Boolean 'check if the sale is done by credit card and if yes and if it has already been processed and approved then save the sale with out any problems
    Public AutoReprint As Boolean 'AutoReprint a credit card slip once it has been approved
    ''' <summary>
    ''' Cleared by FinishSale once a sale is recorded.
    ''' </summary>
    Public PreAuthorization As Boolean 'if the sale has been authorized then do not go though the credit process twice when printing the
    'pre-authorization, but print the pre-authorization,  implement it in such a way that it is just a re-print of the transaction, void the credit card part share tax field
    Public Tendering As Boolean 'check if the amount has been entered and to change the status of the button which will, either charge the credit card or if a switch is used for EMV or credit processing from just regular sale to a 
    'regular sale so the process can go on without the credit card being processed
    Public BarcodeFont1, MsgSubject1, MsgBody1 As String 'for kyc, follow up emails
    ''' <summary>
    ''' KYC record creation date, held for the follow-up e-mail fields above.
    ''' </summary>
    Public KYCCreatedDate As Date
    ''' <summary>
    ''' Printed by both headers. ReceiptHeader uses whatever value it already holds, while
    ''' ReceiptHeaderNoKick refreshes it on tip and table receipts.
    ''' </summary>
    Public dd As String 'date string
    Public tt As String 'time string

    Public printeroffData As Boolean
    Public PrinterData As Boolean 'determine if a barcode printer is selected
    Public tax1Data As String 'receipt tax 1
    Public tax2Data As String 'receipt tax 2
    Public endmsgData As String
    Public endmsg2Data As String
    Public endmsg3Data As String
    ''' <summary>
    ''' When True, FinishSale records the sale lines without printing a receipt.
    ''' </summary>
    Public printeroff As Boolean 'for setting this a global varible -ReportsPrinterData
    ''' <summary>
    ''' Result of FinishSale's page-size test. True selects the Form6 list printout and False
    ''' selects PrintDocument1.
    ''' </summary>
    Public printing As Boolean 'find out what type of printing, dot matrix or none dot matrix
    ''' <summary>
    ''' Index into the installed-printer list, stored as text. Non-numeric text leaves the current
    ''' printer unchanged.
    ''' </summary>
    Public ReceiptPrinterData As String 'get receiptprinter info data
    Public KitchenPrinterData As String 'get receiptprinter info data
    Public BarPrinterData As String 'get receiptprinter info data
    ''' <summary>
    ''' Footer options for which customer details follow the Customer ID.
    ''' </summary>
    Public CustomerName, CustomerAddress, CustomerPhone As Boolean 'receipt settings
    ''' <summary>
    ''' When True, both headers print the invoice number in BarcodeFont1 above the company block.
    ''' </summary>
    Public BarcodeReceipt As Boolean
    ''' <summary>
    ''' Company name, phone and address are centred in the header, and CompanyLocation is
    ''' right-aligned beside the register.
    ''' </summary>
    Public CompanyAddress, CompanyPhone, CompanyLocation, CompanyName1 As String
    'customer and salesperson's info
    Public EmpFN, EmpLN, FName, Lname, Address, city, State, Zip, Country, home, Cell, Work As String
#End Region

#Region "Global Procedures"


    'API for input boxes (see the inputbox function at the end of this module and the Valuebox Form). Sets focus at the passed textbox. 
    Public Declare Function SendMessage1 Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Object) As Integer
    ''' <summary>
    ''' Five numeric strings that KickDrawer converts to bytes and sends to the drawer printer. Each
    ''' must convert to a value from 0 to 255 or the conversion to Byte fails.
    ''' </summary>
    Public c1(4) As String
    Public Event UnhandledException As UnhandledExceptionEventHandler
    ''' <summary>
    ''' Timer callback. It finds the dialog-class window titled with the application title, takes
    ''' its first Edit child (X is 0, so the search starts at the first child), sets that box's
    ''' password character to "*", and kills the timer so the change happens only once.
    ''' </summary>
    Public Sub TimerProc(ByVal hwnd As Integer, ByVal uMsg As Integer, ByVal idEvent As Integer, ByVal dwTime As Integer)
        Dim Handle As Integer, X As Integer, EditHandle As Integer
        Handle = FindWindow("#32770", My.Application.Info.Title)
        EditHandle = FindWindowEx(Handle, X, "Edit", "")
        SendMessage(EditHandle, EM_SETPASSWORDCHAR, Asc("*"), 0)
        KillTimer(hwnd, idEvent)
    End Sub

    ''' <summary>
    ''' Managed copy of the rich-edit paragraph-format structure. The fields follow the native
    ''' order, and Initialize must be called before use to allocate lTabStops.
    ''' </summary>
    Public Structure PARAFORMAT2
        Public cbSize As Short
        Public wPad1 As Short
        Public dwMask As Integer
        Public wNumbering As Short
        Public wReserved As Short
        Public dxStartIndent As Integer
        Public dxRightIndent As Integer
        Public dxOffset As Integer
        Public wAlignment As Short
        Public cTabCount As Short
        ''' <summary>
        ''' Fixed at MAX_TAB_STOPS entries so the marshalled size matches the native array.
        ''' </summary>
        <VBFixedArray(MAX_TAB_STOPS - 1)> Public lTabStops() As Integer
        Public dySpaceBefore As Integer
        Public dySpaceAfter As Integer
        Public dyLineSpacing As Integer
        Public sStyle As Short
        Public bLineSpacingRule As Byte
        Public bCRC As Byte
        Public wShadingWeight As Short
        Public wShadingStyle As Short
        Public wNumberingStart As Short
        Public wNumberingStyle As Short
        Public wNumberingTab As Short
        Public wBorderSpace As Short
        Public wBorderWidth As Short
        Public wBorders As Short
        ''' <summary>
        ''' Allocates the 32 tab-stop slots; until it runs, lTabStops is Nothing.
        ''' </summary>
        Sub Initialize()
            ReDim lTabStops(MAX_TAB_STOPS - 1)
        End Sub
    End Structure
    Public Const MAX_TAB_STOPS As Short = 32
    ''' <summary>
    ''' Message and mask used with PARAFORMAT2. PFM_LINESPACING marks only the line-spacing fields
    ''' as valid.
    ''' </summary>
    Public Const EM_SETPARAFORMAT As Integer = &H447
    Public Const PFM_LINESPACING As Integer = &H100
    ''' <summary>
    ''' One printer object shared by the whole program. Every PrintSet sub reassigns or reconfigures
    ''' it, so the sub that ran last decides the target device and font.
    ''' </summary>
    Public Class SharePrinter
        Public Shared Printer As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
    End Class
    ''' <summary>
    ''' Thin wrappers over the Windows spooler that send bytes to a printer without any driver
    ''' formatting.
    ''' </summary>
    Public Class RawPrinterHelper
        <StructLayout(LayoutKind.Sequential)> _
        Public Class DOCINFOA
            <MarshalAs(UnmanagedType.LPStr)> Public pDocName As String
            <MarshalAs(UnmanagedType.LPStr)> Public pOutputFile As String
            <MarshalAs(UnmanagedType.LPStr)> Public pDataType As String
        End Class

        ''' <summary>
        ''' ANSI entry points are named exactly, and SetLastError lets SendBytesToPrinter read the
        ''' failure code.
        ''' </summary>
        <DllImport("winspool.Drv", EntryPoint:="OpenPrinterA", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function OpenPrinter(<MarshalAs(UnmanagedType.LPStr)> ByVal szPrinter As String, ByRef hPrinter As IntPtr, ByVal pd As IntPtr) As Boolean
        End Function

        <DllImport("winspool.Drv", EntryPoint:="ClosePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
        End Function

        <DllImport("winspool.Drv", EntryPoint:="StartDocPrinterA", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function StartDocPrinter(ByVal hPrinter As IntPtr, ByVal level As Integer, <[In](), MarshalAs(UnmanagedType.LPStruct)> ByVal di As DOCINFOA) As Boolean
        End Function

        <DllImport("winspool.Drv", EntryPoint:="EndDocPrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
        End Function

        <DllImport("winspool.Drv", EntryPoint:="StartPagePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
        End Function

        <DllImport("winspool.Drv", EntryPoint:="EndPagePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
        End Function

        <DllImport("winspool.Drv", EntryPoint:="WritePrinter", SetLastError:=True, ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall)> _
        Public Shared Function WritePrinter(ByVal hPrinter As IntPtr, ByVal pBytes As IntPtr, ByVal dwCount As Integer, ByRef dwWritten As Integer) As Boolean
        End Function

        'send the bytes to the named printer as a RAW document
        Public Shared Function SendBytesToPrinter(ByVal szPrinterName As String, ByVal pBytes As IntPtr, ByVal dwCount As Integer) As Boolean
            ' Runs open, start document, start page, write, end page, end document and close,
            ' calling each end step only after its start step succeeded. It returns True only when
            ' WritePrinter succeeds, and the caller keeps ownership of the pBytes buffer.
            Dim dwError As Integer = 0, dwWritten As Integer = 0
            Dim hPrinter As New IntPtr(0)
            Dim di As New DOCINFOA()
            Dim bSuccess As Boolean = False
            di.pDocName = "Alexandria POS Document"
            ' The RAW data type makes the spooler pass the bytes to the device untouched, so
            ' control codes reach the printer as sent.
            di.pDataType = "RAW"
            If OpenPrinter(szPrinterName.Normalize(), hPrinter, IntPtr.Zero) Then
                If StartDocPrinter(hPrinter, 1, di) Then
                    If StartPagePrinter(hPrinter) Then
                        bSuccess = WritePrinter(hPrinter, pBytes, dwCount, dwWritten)
                        ' The page and document are ended even when the write fails, so no
                        ' half-open job is left in the queue.
                        EndPagePrinter(hPrinter)
                    End If
                    EndDocPrinter(hPrinter)
                End If
                ClosePrinter(hPrinter)
            End If
            If bSuccess = False Then
                dwError = Marshal.GetLastWin32Error()
            End If
            Return bSuccess
        End Function
    End Class
    ''' <summary>
    ''' First of the table selectors. Like the others, it only sets the three shared strings and
    ''' opens nothing.
    ''' </summary>
    Public Sub OpenWaitList()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM WaitList"
        TableString = "WaitList"
    End Sub
    Public Sub OpenReports()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Reports"
        TableString = "Reports"
    End Sub
    Public Sub OpenCCTransactionLog()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CCTransactionLog"
        TableString = "CCTransactionLog"
    End Sub
    Public Sub OpenDeletedOrders()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM DeletedOrders"
        TableString = "DeletedOrders"
    End Sub

    ''' <summary>
    ''' Processor settings, Setup, SalesGrid and the other tables opened this way live in RM.db3 in
    ''' the application folder, not in the database at dbpath.
    ''' </summary>
    Public Sub OpenMerchantWare()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM MerchantWare"
        TableString = "MerchantWare"
    End Sub

    Public Sub OpenMercuryPay()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM MercuryPay"
        TableString = "MercuryPay"
    End Sub
    Public Sub OpenMercuryPay2()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM MercuryPay2"
        TableString = "MercuryPay2"
    End Sub
    Public Sub OpenXCharge()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM XCharge"
        TableString = "XCharge"
    End Sub
    Public Sub OpenPCCharge()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM PCCharge"
        TableString = "PCCharge"
    End Sub
    Public Sub OpenChargeItPro()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM ChargeItPro"
        TableString = "ChargeItPro"
    End Sub
    Public Sub OpenCashBalance()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CashBalance"
        TableString = "CashBalance"
    End Sub
    ''' <summary>
    ''' Two different Setup tables exist. This one, in RM.db3, holds printer and receipt options,
    ''' while OpenSetupNT opens the Setup at dbpath that holds the invnum and CustNum counters.
    ''' </summary>
    Public Sub OpenSetup()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM Setup"
        TableString = "Setup"
    End Sub
    ''' <summary>
    ''' Setup at dbpath. CustomerInfo and ReceiptHeaderNoKick read their counters from here.
    ''' </summary>
    Public Sub OpenSetupNT()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Setup"
        TableString = "Setup"
    End Sub
    Public Sub OpenSetup3()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Setup3"
        TableString = "Setup3"
    End Sub
    Public Sub OpenSetup5()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Setup5"
        TableString = "Setup5"
    End Sub
    Public Sub OpenFloor()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Floor"
        TableString = "Floor"
    End Sub
    Public Sub OpenModifiers()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Modifiers"
        TableString = "Modifiers"
    End Sub
    Public Sub OpenSetup6()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Setup6"
        TableString = "Setup6"
    End Sub
    Public Sub OpenSetup4()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Setup4"
        TableString = "Setup4"
    End Sub
    Public Sub OpenSetup2()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Setup2"
        TableString = "Setup2"
    End Sub
    Public Sub OpenQuickButtons()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM QuickButtons"
        TableString = "QuickButtons"
    End Sub
    Public Sub OpenQuickSubMenuButtons()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM QuickSubMenuButtons"
        TableString = "QuickSubMenuButtons"
    End Sub
    Public Sub OpenSubMenuButtons()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM SubMenuButtons"
        TableString = "SubMenuButtons"
    End Sub
    Public Sub OpenMainSubMenuButtons()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM MainSubMenuButtons"
        TableString = "MainSubMenuButtons"
    End Sub
    Public Sub OpenCouponClass()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CouponClass"
        TableString = "CouponClass"
    End Sub
    Public Sub OpenCouponDate()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CouponDate"
        TableString = "CouponDate"
    End Sub
    Public Sub OpenCouponDay()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CouponDay"
        TableString = "CouponDay"
    End Sub
    Public Sub OpenCouponItem()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CouponItem"
        TableString = "CouponItem"
    End Sub
    Public Sub OpenCouponTime()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CouponTime"
        TableString = "CouponTime"
    End Sub
    Public Sub OpenAutomatedSales()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM AutomatedSales"
        TableString = "AutomatedSales"
    End Sub
    Public Sub OpenAutomatedSalesDate()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM AutomatedSalesDate"
        TableString = "AutomatedSalesDate"
    End Sub
    Public Sub OpenAutomatedSalesTime()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM AutomatedSalesTime"
        TableString = "AutomatedSalesTime"
    End Sub
    Public Sub OpenAutomatedSalesDay()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM AutomatedSalesDay"
        TableString = "AutomatedSalesDay"
    End Sub
    Public Sub OpenAppointmentsSetup()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM AppointmentsSetup"
        TableString = "AppointmentsSetup"
    End Sub
    ''' <summary>
    ''' Points SharePrinter at the receipt printer and applies the receipt font. Any error jumps to
    ''' L0 and shows a message, leaving the printer as far as it had been configured.
    ''' </summary>
    Public Sub ReceiptPrintSet()

        On Error GoTo L0

        'get the printer names from the computer
        If IsNumeric(ReceiptPrinterData) Then
            ' A numeric ReceiptPrinterData is used as an index into the printer list. An index
            ' past the end raises error 9, which L0 reports as a missing printer.
            SharePrinter.Printer = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers(Val(ReceiptPrinterData))
        End If

        SharePrinter.Printer.FontName = ReceiptFontName
        SharePrinter.Printer.FontSize = ReceiptFontSize
        SharePrinter.Printer.FontBold = False
        ' Records the page width after the font change, so the stored value matches the chosen
        ' device.
        PrinterPaperWidthOldWay = SharePrinter.Printer.ScaleWidth
        Exit Sub
L0:
        ' Error 9 is the subscript-out-of-range error from the printer lookup above. Every other
        ' error gets the general message.
        If Err.Number = CDbl("9") Then
            MsgBox("The receipt printer you have designated on this machine in Hardware Setup, cannot be found at the moment. Please check your Hardware Setup settings and check your printers and networks to make sure they are accessible to this PC." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        Else
            MsgBox("There was an error in trying to print to your receipt Printer. Please check your Hardware Setup settings, your Receipt Settings and check your printers and networks." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads the ReportsPrinter index from Setup in RM.db3 and selects that printer. It then sets
    ''' bold Courier New at the receipt font size.
    ''' </summary>
    Public Sub ReportsPrintSet()
        Dim printerdatareports As String

        On Error GoTo L0
        OpenSetup()
        Dim sql_con = New SQLiteConnection(SQLConnectionString)
        sql_con.Open()

        Dim sqlreader As SQLiteDataReader
        Dim sqlcmd = New SQLiteCommand("SELECT * FROM " & TableString, sql_con)

        sqlreader = sqlcmd.ExecuteReader()
        ' Keeps the value from the last Setup row read, so with several rows the last one wins.
        While sqlreader.Read
            printerdatareports = sqlreader("ReportsPrinter").ToString()
        End While
        sqlreader.Close()
        sql_con.Close()
        If IsNumeric(printerdatareports) Then
            SharePrinter.Printer = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers(Val(printerdatareports))
        End If

        SharePrinter.Printer.FontName = "courier new"
        SharePrinter.Printer.FontSize = ReceiptFontSize
        SharePrinter.Printer.FontBold = True
        Exit Sub
L0:
        If Err.Number = CDbl("9") Then
            MsgBox("The report printer you have designated on this machine in Hardware Setup, cannot be found at the moment. Please check your Hardware Setup settings and check your printers and networks to make sure they are accessible to this PC." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        Else
            MsgBox("There was an error in trying to print to your reports Printer. Please check your Hardware Setup settings, your Report Settings and check your printers and networks." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Selects the barcode printer only; unlike the other PrintSet subs it sets no font.
    ''' </summary>
    Public Sub BarcodePrintSet()
        Dim printerdatareports As String

        On Error GoTo L0
        OpenSetup()
        Dim sql_con = New SQLiteConnection(SQLConnectionString)
        sql_con.Open()
        Dim sqlreader As SQLiteDataReader
        Dim sqlcmd = New SQLiteCommand("SELECT * FROM " & TableString, sql_con)
        sqlreader = sqlcmd.ExecuteReader()
        While sqlreader.Read
            printerdatareports = sqlreader("BarcodePrinter").ToString()
        End While
        sqlreader.Close()
        sql_con.Close()
        If IsNumeric(printerdatareports) Then
            SharePrinter.Printer = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers(Val(printerdatareports))
        End If
        Exit Sub
L0:
        If Err.Number = CDbl("9") Then
            MsgBox("The barcode printer you have designated on this machine in Hardware Setup, cannot be found at the moment. Please check your Hardware Setup settings and check your printers and networks to make sure they are accessible to this PC." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        Else
            MsgBox("There was an error in trying to print to your reports Printer. Please check your Hardware Setup settings, your Barcode Settings and check your printers and networks." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Works in two passes. The first selects the printer from the Setup KitchenPrinter index, and
    ''' the second takes the font name and size from the first Setup6 row, shared with the bar
    ''' printer.
    ''' </summary>
    Public Sub KitchenPrintSet()
        Dim printerdatakitchen As String

        On Error GoTo L0
        OpenSetup()
        Dim sql_con = New SQLiteConnection(SQLConnectionString)
        sql_con.Open()
        Dim sqlreader As SQLiteDataReader
        Dim sqlcmd = New SQLiteCommand("SELECT * FROM " & TableString, sql_con)
        sqlreader = sqlcmd.ExecuteReader()
        While sqlreader.Read
            printerdatakitchen = sqlreader("KitchenPrinter").ToString()
        End While
        sqlreader.Close()
        sql_con.Close()

        If IsNumeric(printerdatakitchen) Then
            SharePrinter.Printer = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers(Val(printerdatakitchen))
        End If

        OpenSetup6()
        'Open receipt printer options table
        sql_con = New SQLiteConnection(SQLConnectionString)
        sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
        sql_con.Open()
        sqlreader = sqlcmd.ExecuteReader

        While sqlreader.Read
            SharePrinter.Printer.FontName = sqlreader("KitchenBarFontName").ToString()
            ' The size is read as text and converted implicitly, so a non-numeric value raises an
            ' error that goes to L0.
            SharePrinter.Printer.FontSize = sqlreader("KitchenBarFontSize").ToString()
            Exit While
        End While
        sqlreader.Close()
        sql_con.Close()
        Exit Sub
L0:
        If Err.Number = CDbl("9") Then
            MsgBox("The kitchen printer you have designated on this machine in Hardware Setup, cannot be found at the moment. Please check your Hardware Setup settings and check your printers and networks to make sure they are accessible to this PC." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        Else
            MsgBox("There was an error in trying to print to your reports Printer. Please check your Hardware Setup settings, your Receipt Settings and check your printers and networks." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same two-pass set-up as KitchenPrintSet, using the BarPrinter index from Setup and the same
    ''' Setup6 font.
    ''' </summary>
    Public Sub BarPrintSet()
        Dim printerdatabar As String

        On Error GoTo L0
        'open Setup
        OpenSetup()
        Dim sql_con = New SQLiteConnection(SQLConnectionString)

        sql_con.Open()
        Dim sqlreader As SQLiteDataReader
        Dim sqlcmd = New SQLiteCommand("SELECT * FROM " & TableString, sql_con)
        sqlreader = sqlcmd.ExecuteReader()
        While sqlreader.Read
            printerdatabar = sqlreader("BarPrinter").ToString()
        End While
        sqlreader.Close()
        sql_con.Close()
        If IsNumeric(printerdatabar) Then
            SharePrinter.Printer = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers(Val(printerdatabar))
        End If

        OpenSetup6()
        'Open receipt printer options table
        sql_con = New SQLiteConnection(SQLConnectionString)
        sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
        sql_con.Open()
        sqlreader = sqlcmd.ExecuteReader
        While sqlreader.Read
            SharePrinter.Printer.FontName = sqlreader("KitchenBarFontName").ToString()
            SharePrinter.Printer.FontSize = sqlreader("KitchenBarFontSize").ToString()
            Exit While
        End While
        sqlreader.Close()
        sql_con.Close()
        Exit Sub
L0:
        If Err.Number = CDbl("9") Then
            MsgBox("The bar printer you have designated on this machine in Hardware Setup, cannot be found at the moment. Please check your Hardware Setup settings and check your printers and networks to make sure they are accessible to this PC." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        Else
            MsgBox("There was an error in trying to print to your reports Printer. Please check your Hardware Setup settings, your Receipt Settings and check your printers and networks." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error " & Err.Number)
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens the card form chosen by CCProcessing with the amount of the active charge flag, hiding
    ''' buttons that do not apply to this call. With no charge flag set, it completes the sale from
    ''' Form50 instead.
    ''' </summary>
    Public Sub chargeit()


        ' Each processor name opens its own modal form. The amount is formatted to Decimals1
        ' places, so "12.5" with 2 decimals becomes "12.50".
        If charge1 = True Then
            If CCProcessing = "X-Charge" Then
                With XCHARGE
                    .TextAmount.Text = FormatNumber(Form50Text1, Decimals1)
                    .Button19.Visible = False
                    .Button20.Visible = False
                    .Button5.Visible = False
                    .Button7.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "MerchantWARE" Then
                With MerchantWARE
                    .TextAmount.Text = FormatNumber(Form50Text1, Decimals1)
                    .Button3.Visible = False
                    .Button5.Visible = False
                    .Button6.Visible = False
                    .Button4.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "PCCharge" Then
                With PCCharge
                    .Button18.Visible = False
                    .Button19.Visible = False
                    .TextAmount.Text = FormatNumber(Form50Text1, Decimals1)
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "ChargeItPro" Then
                With ChargeItPro
                    .TextAmount.Text = FormatNumber(Form50Text1, Decimals1)
                    .Button19.Visible = False
                    .Button20.Visible = False
                    .Button5.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury" Then
                With MercuryPay
                    .TextAmount.Text = FormatNumber(Form50Text1, Decimals1)
                    .Button19.Visible = False
                    .Button9.Visible = False
                    .Button20.Visible = False
                    .Button7.Visible = False
                    .Button1.Visible = False
                    .Button6.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury2" Then
                With MercuryPay2
                    .TextAmount.Text = FormatNumber(Form50Text1, Decimals1)
                    .Button19.Visible = False
                    .Button9.Visible = False
                    .Button7.Visible = False
                    .Button1.Visible = False
                    .Button6.Visible = False
                    .ShowDialog()
                End With
            Else
                With ChangeProcessor
                    .ShowDialog()
                End With
            End If
        ElseIf charge2 = True Then
            If CCProcessing = "X-Charge" Then
                With XCHARGE
                    .TextAmount.Text = FormatNumber(Form50Text2, Decimals1)
                    .Button19.Visible = False
                    .Button20.Visible = False
                    .Button5.Visible = False
                    .Button7.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "MerchantWARE" Then
                With MerchantWARE
                    .TextAmount.Text = FormatNumber(Form50Text2, Decimals1)
                    .Button3.Visible = False
                    .Button5.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "PCCharge" Then
                With PCCharge
                    .Button18.Visible = False
                    .Button19.Visible = False
                    .TextAmount.Text = FormatNumber(Form50Text2, Decimals1)
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "ChargeItPro" Then
                With ChargeItPro
                    .TextAmount.Text = FormatNumber(Form50Text2, Decimals1)
                    .Button19.Visible = False
                    .Button20.Visible = False
                    .Button5.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury" Then
                With MercuryPay
                    .TextAmount.Text = FormatNumber(Form50Text2, Decimals1)
                    .Button19.Visible = False
                    .Button9.Visible = False
                    .Button20.Visible = False
                    .Button7.Visible = False
                    .Button1.Visible = False
                    .Button6.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury2" Then
                With MercuryPay2
                    .TextAmount.Text = FormatNumber(Form50Text2, Decimals1)
                    .Button19.Visible = False
                    .Button9.Visible = False
                    .Button7.Visible = False
                    .Button1.Visible = False
                    .Button6.Visible = False
                    .ShowDialog()
                End With
            Else
                With ChangeProcessor
                    .ShowDialog()
                End With
            End If
        ElseIf charge3 = True Then
            If CCProcessing = "X-Charge" Then
                With XCHARGE
                    .TextAmount.Text = FormatNumber(Form50Text3, Decimals1)
                    .Button19.Visible = False
                    .Button20.Visible = False
                    .Button5.Visible = False
                    .Button7.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "MerchantWARE" Then
                With MerchantWARE
                    .TextAmount.Text = FormatNumber(Form50Text3, Decimals1)
                    .Button3.Visible = False
                    .Button5.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "PCCharge" Then
                With PCCharge
                    .Button18.Visible = False
                    .Button19.Visible = False
                    .TextAmount.Text = FormatNumber(Form50Text3, Decimals1)
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "ChargeItPro" Then
                With ChargeItPro
                    .TextAmount.Text = FormatNumber(Form50Text3, Decimals1)
                    .Button19.Visible = False
                    .Button20.Visible = False
                    .Button5.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury" Then
                With MercuryPay
                    .TextAmount.Text = FormatNumber(Form50Text3, Decimals1)
                    .Button19.Visible = False
                    .Button9.Visible = False
                    .Button20.Visible = False
                    .Button7.Visible = False
                    .Button1.Visible = False
                    .Button6.Visible = False
                    .ShowDialog()
                End With
            ElseIf CCProcessing = "Mercury2" Then
                With MercuryPay2
                    .TextAmount.Text = FormatNumber(Form50Text3, Decimals1)
                    .Button19.Visible = False
                    .Button9.Visible = False
                    .Button7.Visible = False
                    .Button1.Visible = False
                    .Button6.Visible = False
                    .ShowDialog()
                End With

            Else
                With ChangeProcessor
                    .ShowDialog()
                End With
            End If
        Else
            amtcol = Form50.Text4.Text
            MsgBox("Transaction done!", MsgBoxStyle.Information, "Thank you!")
            CustomerInfo()
            Form50.Close()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sends the five bytes held in c1 to the drawer printer as a raw job. It does so only when
    ''' Output1 is "dec", and returns silently otherwise.
    ''' </summary>
    Public Sub KickDrawer()
        If Output1 = "dec" Then 'this parallel port d21 setup validates the fact that is s universal serial port
            Dim b1(4) As Byte
            Dim up As IntPtr
            b1(0) = CInt(c1(0))
            b1(1) = CInt(c1(1))
            b1(2) = CInt(c1(2))
            b1(3) = CInt(c1(3))
            b1(4) = CInt(c1(4))
            up = New System.IntPtr(0)

            ' WritePrinter needs an unmanaged pointer, so the bytes are copied into a CoTaskMem
            ' buffer that is freed once the job has been sent.
            up = Marshal.AllocCoTaskMem(5)
            Marshal.Copy(b1, 0, up, 5)
            RawPrinterHelper.SendBytesToPrinter(drawer, up, 5)
            Marshal.FreeCoTaskMem(up)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Unless a tip receipt is in progress, drives the hidden Form15 to reprint the current invoice
    ''' by loading invoiceid into Text1 and calling its Button25 handler. It then closes Form15 and
    ''' shows Form1. It always clears TipReceiptFooterVar.
    ''' </summary>
    Public Sub CreditReprint()
        If TipReceiptFooterVar = False Then
            AutoReprint = True
            creprint = True
            Form15.Hide()
            Form15.Frame1.Visible = False
            Form15.Button2.Visible = False
            Form15.Button3.Visible = False
            Form15.Text1.Text = invoiceid
            Form15.Button25_Click(Nothing, New System.EventArgs)

            Form15.Close()
            Form1.Show()
        End If
        TipReceiptFooterVar = False
    End Sub
    Public Sub OpenRefunds()

        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Refunds"
        TableString = "Refunds"

    End Sub
    Public Sub OpenInventory()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Inventory"
        TableString = "Inventory"

    End Sub
    Public Sub OpenRecipeDeductions()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM RecipeDeductions"
        TableString = "RecipeDeductions"

    End Sub
    Public Sub OpenMarkup()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Markup"
        TableString = "Markup"

    End Sub
    Public Sub OpenSupplier()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Supplier"
        TableString = "Supplier"
    End Sub
    Public Sub OpenemailSetup()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM emailSetup"
        TableString = "emailSetup"
    End Sub
    Public Sub OpenEmployee()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Employee"
        TableString = "Employee"

    End Sub

    ''' <summary>
    ''' The current sale's lines live in RM.db3, local to this machine, while TableGrid with the
    ''' stored table orders is at dbpath.
    ''' </summary>
    Public Sub OpenSalesGrid()
        SQLConnectionString = "Data Source=" + Application.StartupPath + "\RM.db3;Password=rm321"
        SqlCommandString = "SELECT * FROM SalesGrid"
        TableString = "SalesGrid"
    End Sub
    Public Sub OpenTableGrid()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM TableGrid"
        TableString = "TableGrid"
    End Sub
    Public Sub OpenCustomer()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Customer"
        TableString = "Customer"
    End Sub
    Public Sub OpenKYC()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM KYC"
        TableString = "KYC"
    End Sub
    Public Sub OpenAccounting()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Accounting"
        TableString = "Accounting"
    End Sub
    Public Sub OpenAccountingTemp()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM AccountingTemp"
        TableString = "AccountingTemp"
    End Sub
    Public Sub OpenCoupons()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Coupons"
        TableString = "Coupons"

    End Sub
    Public Sub OpenCouponLines()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM CouponLines"
        TableString = "CouponLines"

    End Sub
    ''' <summary>
    ''' The table name is bracketed because CROSS is an SQL keyword. INSERT text built from
    ''' TableString therefore still parses.
    ''' </summary>
    Public Sub OpenCross()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM [cross]"
        TableString = "[Cross]"

    End Sub
    Public Sub OpenAppointments()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Appointments"
        TableString = "Appointments"
    End Sub

    Public Sub OpenTimeClock()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM TimeClock"
        TableString = "TimeClock"
    End Sub

    Public Sub OpenInvoice()
        SQLConnectionString = "Data Source=" + dbpath + ";Password=rm321"
        SqlCommandString = "SELECT * FROM Invoice"
        TableString = "Invoice"
    End Sub

    ''' <summary>
    ''' Prints the table receipt for the current SalesGrid lines. In the Form6 route the loop
    ''' consumes SalesGrid, deleting each row after reading it, so the table is empty when the
    ''' printout ends. It finishes by resetting the table through Form1's Button7 handler.
    ''' </summary>
    Public Sub PrntTblRcpt()
        Dim tblprntcount, tblrowcount As Short, u As Boolean, itemid As String, prc As Single, prntoff As Boolean = False
        Dim receiptprinter As Boolean
        u = False
        gt = 0
        tx = 0
        tx2 = 0
        ' Page counter for the printout; it starts at page 1 and grows as each full page is sent.
        tblprntcount = 1
        OpenSetup()
        Dim sql_con = New SQLiteConnection(SQLConnectionString)
        Dim sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
        Dim sqlreader As SQLiteDataReader
        sql_con.Open()
        sqlreader = sqlcmd.ExecuteReader()
        While sqlreader.Read()
            If CBool(sqlreader("printeroff").ToString) Then
                prntoff = True
            ElseIf CBool(sqlreader("Printer").ToString) Then
                receiptprinter = True
            Else
                receiptprinter = False
            End If

            ' Tax labels are read from the first Setup row only, because the loop exits after one
            ' pass.
            taxname1 = sqlreader("tax1").ToString  'set tax names for 1 and 2 
            taxname2 = sqlreader("tax2").ToString
            Exit While
        End While
        sqlreader.Close()
        sql_con.Close()

        ' Selects the receipt printer first, so the size test below measures the receipt device.
        ReceiptPrintSet()      'Set Receipt printer for printing, state font etc.

        ' Dividing twips by 15 converts back to pixels. The Form6 route is chosen only when the
        ' screen is at least 975 tall and the printer page is at least 11000 by 14625 in its scale
        ' units.
        If VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15 >= 975 Then
            If SharePrinter.Printer.ScaleWidth >= 11000 And SharePrinter.Printer.ScaleHeight >= 14625 Then
                receiptprinter = True
            Else
                receiptprinter = False
            End If
        Else
            receiptprinter = False
        End If

        'if we have a dot matrix printer
        If receiptprinter = True Then
            ReceiptPrintSet()
            Dim frm6 As Form6
            frm6 = Form6
            'Load sales (invoice) grid
            OpenSalesGrid()
            sql_con = New SQLiteConnection(SQLConnectionString)
            ' Row count taken before the loop; the loop itself stops by counting again after each
            ' delete.
            sqlcmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, sql_con)
            sql_con.Open()
            tblrowcount = CShort(sqlcmd.ExecuteScalar)
            sql_con.Close()

            ' Suspends list redraws while items are added, until EndUpdate after the loop.
            frm6.List1.BeginUpdate()
            frm6.List2.BeginUpdate()
            frm6.List3.BeginUpdate()
            frm6.List7.BeginUpdate()
            frm6.List8.BeginUpdate()
            QtyTotal = 0
            ' Each pass reads the first SalesGrid row, deletes every row with that itemno, and
            ' stops when the remaining count reaches 0.
            While u = False
                OpenSalesGrid()
                sql_con = New SQLiteConnection(SQLConnectionString)
                Dim cmdtrans As SQLiteCommand
                sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
                sql_con.Open()
                sqlreader = sqlcmd.ExecuteReader
                Dim qty1 As Single, desc As String
                Dim rows As Short
                Dim rows2 As Integer
                While sqlreader.Read
                    rows = sqlreader("itemno").ToString
                    prc = CSng(sqlreader("price").ToString)
                    qty1 = CSng(sqlreader("qty").ToString)
                    itemid = sqlreader("ItemID").ToString
                    ' The total is read from Form1.Text5 on every pass rather than summed from the
                    ' lines.
                    gt = FormatNumber(CSng(Form1.Text5.Text), Decimals1)

                    Exit While
                End While
                cmdtrans = New SQLiteCommand("DELETE FROM " & TableString & " WHERE itemno = @itemno", sql_con)
                cmdtrans.Parameters.AddWithValue("@itemno", rows)
                cmdtrans.ExecuteNonQuery()
                sqlreader.Close()
                sql_con.Close()
                sql_con = New SQLiteConnection(SQLConnectionString)
                cmdtrans = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, sql_con)
                sql_con.Open()
                rows2 = cmdtrans.ExecuteScalar
                If rows2 = 0 Then
                    u = True
                End If
                sql_con.Close()
                tx = FormatNumber(CSng(Form1.Text2.Text), Decimals1)
                tx2 = FormatNumber(CSng(Form1.Text8.Text), Decimals1)

                'Get the item description from the inventory
                OpenInventory()
                sql_con = New SQLiteConnection(SQLConnectionString)
                sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
                sql_con.Open()
                sqlreader = sqlcmd.ExecuteReader()
                ' Scans the whole Inventory for a trimmed, case-insensitive ItemID match, and the
                ' last match wins. If nothing matches, desc keeps its previous value, because a
                ' Dim without an initializer inside a loop is not reset.
                While sqlreader.Read()
                    If UCase(Trim(itemid)) = UCase(Trim(sqlreader("ItemID").ToString)) Then
                        desc = sqlreader("itemdescription").ToString

                    End If
                End While
                sqlreader.Close()
                sql_con.Close()

                ' A page holds 21 lines. The 22nd line prints the full page, clears the lists and
                ' opens a new page, so 45 lines give pages of 21, 21 and 3.
                If frm6.List1.Items.Count < 21 Then

                    ' Shows the logo only when a logo path is set, the file exists and ReceiptLogo
                    ' is on.
                    If logo <> "none" And FExists(logo) = True And ReceiptLogo = True Then
                        frm6.Image8.Visible = True
                        If frm6.Image8.Image IsNot Nothing Then frm6.Image8.Image.Dispose()
                        frm6.Image8.Image = Image.FromFile(logo)
                    Else
                        frm6.Image8.Visible = False
                    End If

                    frm6.List1.Items.Add(CStr(rows))
                    frm6.List2.Items.Add(desc)
                    frm6.List3.Items.Add(itemid)
                    frm6.List7.Items.Add(CStr(qty1))
                    frm6.List8.Items.Add(FormatNumber(prc, Decimals1))
                Else
                    ' Page numbers start at 1, so the first overflow labels the new page "Page #
                    ' 2".
                    tblprntcount += 1
                    frm6.PrintForm6()
                    SharePrinter.Printer.EndDoc()
                    frm6.List1.Items.Clear()
                    frm6.List2.Items.Clear()
                    frm6.List3.Items.Clear()
                    frm6.List7.Items.Clear()
                    frm6.List8.Items.Clear()
                    frm6.Label7.Text = "Page # " & tblprntcount
                    frm6.List1.Items.Add(CStr(rows))
                    frm6.List2.Items.Add(desc)
                    frm6.List3.Items.Add(itemid)
                    frm6.List7.Items.Add(CStr(qty1))
                    frm6.List8.Items.Add(FormatNumber(prc, Decimals1))
                End If
            End While
            frm6.List1.EndUpdate()
            frm6.List2.EndUpdate()
            frm6.List3.EndUpdate()
            frm6.List7.EndUpdate()
            frm6.List8.EndUpdate()
            ' The totals are filled once after the loop, so they appear only on the last page
            ' sent.
            frm6.Label10.Visible = True
            frm6.Label11.Visible = True
            If Trim(taxname2) <> "none" Then
                frm6.Label12.Visible = True
                frm6.Label12.Text = taxname2 & ": " & sign & " " & FormatNumber(tx2, Decimals1)
            End If
            frm6.Label11.Text = taxname1 & ": " & sign & " " & FormatNumber(tx, Decimals1)

            frm6.Label10.Text = "TOTAL: " & sign & " " & FormatNumber(gt, Decimals1)
            frm6.PrintForm6()


            SharePrinter.Printer.EndDoc()
            frm6.Close()
        Else 'if we have a laser printer

            'print the form
            If IsNumeric(ReceiptPrinterData) Then
                Form1.PrintDocument2.PrinterSettings.PrinterName = PrinterSettings.InstalledPrinters(Val(ReceiptPrinterData))
            End If

            Dim pageSettings As New System.Drawing.Printing.PageSettings
            'apply custom defaults
            With pageSettings
                .Margins.Left = 0
                .Margins.Right = 0
                .Margins.Top = 0
                .Margins.Bottom = 0
                .Landscape = False
            End With
            Form1.PrintDocument2.DefaultPageSettings = pageSettings

            Form1.PrintDocument2.Print()
        End If

        'restore everything to normal after the printout 
        Form1.Button7_Click(Form1.Button7, New System.EventArgs) 'reset the table variable
    End Sub
    'In this class, the module FinishSale is very similar to form50 Sub linex but this is used for tables to keep track of the sales and to allow 
    'customer choices when selling items associated with tables and have complex orders that change from time to time for the same item for each table
    Public Sub FinishSale()
        ' Sends the kitchen and bar slips, writes the invoice row, then stores every Form1 grid
        ' line in cross, printing the receipt unless printeroff is set. It zeroes SalesGrid
        ' quantities, may reprint a credit slip, and resets the per-sale globals, so it must run
        ' only once per sale.
        Dim x, w As Integer
        Dim collectedLabel, changeDueLabel As String, kitche, bar As Boolean, item, descp As String, pric As Single
        Dim pid1 As Short
        Dim qty2, taxp, supp, taxpr2 As Single
        Dim sql_con As SQLiteConnection, sqlcmd As SQLiteCommand

        'send kitchen and bar items to their printers
        If form1.DataGridView1.RowCount > 0 Then
            ' A sale taken from a table skips this step.
            If FromTable = False Then

                For w = 0 To form1.DataGridView1.RowCount - 1
                    ' One row whose PrintTo contains "K" or "B" is enough to set the flag, and
                    ' each printer then gets a single print call for the whole order.
                    If form1.DataGridView1("PrintTo", w).Value.Contains("K") Then kitche = True
                    If form1.DataGridView1("PrintTo", w).Value.Contains("B") Then bar = True
                Next

                If kitche = True And KitchenPrinterPresent Then
                    form1.PrintToKitchenPrinter()
                End If

                If bar = True And BarPrinterPresent Then
                    form1.PrintToBarPrinter()
                End If
            End If
        End If


        x = 0
        gt = 0
        tx = 0
        tx2 = 0
        Dim page1 As Short = 1
        collectedLabel = "Collected: "
        changeDueLabel = "Change Due: "
        ' One Invoice row per sale. MultiPayAmnts decides whether the extra column is included.
        OpenInvoice()


        'add invoice  to invoice table
        Dim adoconn = New SQLiteConnection(SQLConnectionString) 'This is used for SQLite 
        Dim Sqladocmd = New SQLiteCommand(SqlCommandString, adoconn) 'This is used for SQLite 
        adoconn.Open()
        If Trim(MultiPayAmnts) <> "" Then
            Dim cmd2lite As New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,[Date],[Time],salesperson,register,locationorsource,payment,MultiPayAmnts) VALUES (@invoiceid, @Date, @Time, @salesperson, @register, @locationorsource, @payment, @MultiPayAmnts)", adoconn)

            cmd2lite.Parameters.AddWithValue("@invoiceid", invoiceid)
            ' The date is stored with a midnight time and the time with the minute only, both
            ' parsed back from the short string forms.
            cmd2lite.Parameters.AddWithValue("@Date", CDate(Today.ToShortDateString))
            cmd2lite.Parameters.AddWithValue("@Time", CDate(TimeOfDay.ToShortTimeString))
            cmd2lite.Parameters.AddWithValue("@salesperson", salesperson)
            cmd2lite.Parameters.AddWithValue("@register", Trim(register))
            cmd2lite.Parameters.AddWithValue("@locationorsource", Trim(location1))
            cmd2lite.Parameters.AddWithValue("@payment", payment)
            cmd2lite.Parameters.AddWithValue("@MultiPayAmnts", Trim(MultiPayAmnts))
            cmd2lite.ExecuteNonQuery()
        Else
            'add information to invoice table using SQlite

            Dim cmd2lite As New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,[Date],[Time],salesperson,register,locationorsource,payment) VALUES (@invoiceid, @Date, @Time, @salesperson, @register, @locationorsource, @payment)", adoconn)
            cmd2lite.Parameters.AddWithValue("@invoiceid", invoiceid)
            cmd2lite.Parameters.AddWithValue("@Date", CDate(Today.ToShortDateString))
            cmd2lite.Parameters.AddWithValue("@Time", CDate(TimeOfDay.ToShortTimeString))
            cmd2lite.Parameters.AddWithValue("@salesperson", salesperson)
            cmd2lite.Parameters.AddWithValue("@register", Trim(register))
            cmd2lite.Parameters.AddWithValue("@locationorsource", Trim(location1))
            cmd2lite.Parameters.AddWithValue("@payment", payment)
            cmd2lite.ExecuteNonQuery()
        End If

        adoconn.Close()

        ' On the retail screen, the change is amtcol minus Form1.Text5, so 20 collected against
        ' 13.50 shows 6.50.
        If form1.ImgOpt1.Visible = True Then 'this is means it is retail and not a resturant
            If Trim(LCase(PolePORT)) <> "none" Then
                form1.ShowChangeDueonPoleDisplay()
            End If
            If drawer <> "none" Then
                Call KickDrawer()
            End If

            MsgBox("Transaction done! CHANGE: " & FormatNumber(amtcol - form1.Text5.Text, Decimals1), MsgBoxStyle.Information, "Thank you!")
        End If
        Dim rownum As Short = form1.DataGridView1.RowCount

        ' Removes the table's stored order lines before the sale lines are saved.
        If FromTable = True Then
            DeleteFromTable()
        End If

        Dim rowcnt As Integer = 0 'this variable is for counting the rows for the sales table
        'This variable is for the total qty amount of things bought this is set once 
        QtyTotal = 0
        If printeroff = False Then
            ReceiptPrintSet()      'Set Receipt printer for printing, state font etc.

            ' Same page-size test as PrntTblRcpt; its result is kept in the shared printing flag.
            If VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15 >= 975 Then
                If SharePrinter.Printer.ScaleWidth >= 11000 And SharePrinter.Printer.ScaleHeight >= 14625 Then
                    printing = True
                Else
                    printing = False
                End If
            Else
                printing = False
            End If

            'if we have a dot matrix printer
            If printing = True Then
                ReceiptPrintSet()

                Dim frm6 As Form6
                frm6 = Form6
                frm6.List1.BeginUpdate()
                frm6.List2.BeginUpdate()
                frm6.List3.BeginUpdate()
                frm6.List7.BeginUpdate()
                frm6.List8.BeginUpdate()
                ' The connection to cross stays open for the whole loop, and each grid row becomes
                ' one cross row keyed by invoiceid and lineid.
                OpenCross()
                sql_con = New SQLiteConnection(SQLConnectionString)
                sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
                sql_con.Open()
                While rowcnt <= form1.DataGridView1.RowCount - 1
                    pid1 = form1.DataGridView1.Rows(rowcnt).Cells("itemno").Value
                    pric = form1.DataGridView1.Rows(rowcnt).Cells("price").Value
                    qty2 = form1.DataGridView1.Rows(rowcnt).Cells("qty").Value
                    item = form1.DataGridView1.Rows(rowcnt).Cells("itemid").Value
                    descp = form1.DataGridView1.Rows(rowcnt).Cells("description").Value
                    taxp = form1.DataGridView1.Rows(rowcnt).Cells("tax").Value
                    taxpr2 = form1.DataGridView1.Rows(rowcnt).Cells("tax2").Value
                    supp = form1.DataGridView1.Rows(rowcnt).Cells("supply").Value
                    rowcnt += 1
                    ' The totals are copied from the Form1 boxes on every row, so after the loop
                    ' they hold the form's current values.
                    tx = FormatNumber(CSng(form1.Text2.Text), Decimals1)
                    tx2 = FormatNumber(CSng(form1.Text8.Text), Decimals1)
                    gt = FormatNumber(CSng(form1.Text5.Text), Decimals1)
                    Dim sqladdformdata As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,lineid,itemid,qty,supply,price,tax,tax2,customerid) VALUES (@invoiceid, @lineid, @itemid, @qty, @supply, @price, @tax, @tax2, @customerid)", sql_con)

                    sqladdformdata.Parameters.AddWithValue("@invoiceid", invoiceid)
                    sqladdformdata.Parameters.AddWithValue("@lineid", pid1)
                    sqladdformdata.Parameters.AddWithValue("@itemid", item)
                    sqladdformdata.Parameters.AddWithValue("@qty", qty2)
                    sqladdformdata.Parameters.AddWithValue("@supply", supp)
                    sqladdformdata.Parameters.AddWithValue("@price", pric)
                    sqladdformdata.Parameters.AddWithValue("@tax", taxp)
                    sqladdformdata.Parameters.AddWithValue("@tax2", taxpr2)
                    sqladdformdata.Parameters.AddWithValue("@customerid", customerid)
                    sqladdformdata.ExecuteNonQuery()

                    ' Same 21-line paging as PrntTblRcpt; only the last page gets the totals and
                    ' payment lines.
                    If frm6.List1.Items.Count < 21 Then
                        frm6.List1.Items.Add(CStr(pid1))
                        frm6.List2.Items.Add(descp)
                        frm6.List3.Items.Add(item)
                        frm6.List7.Items.Add(CStr(qty2))
                        frm6.List8.Items.Add(FormatNumber(pric, Decimals1))
                    Else
                        page1 += 1
                        frm6.PrintForm6()
                        SharePrinter.Printer.EndDoc()
                        frm6.List1.Items.Clear()
                        frm6.List2.Items.Clear()
                        frm6.List3.Items.Clear()
                        frm6.List7.Items.Clear()
                        frm6.List8.Items.Clear()
                        frm6.Label7.Text = "Page # " & page1
                        frm6.List1.Items.Add(CStr(pid1))
                        frm6.List2.Items.Add(descp)
                        frm6.List3.Items.Add(item)
                        frm6.List7.Items.Add(CStr(qty2))
                        frm6.List8.Items.Add(FormatNumber(pric, Decimals1))

                    End If

                End While
                frm6.Label10.Visible = True
                frm6.Label11.Visible = True

                If Trim(taxname2) <> "none" Then
                    frm6.Label12.Visible = True
                    frm6.Label12.Text = taxname2 & ": " & sign & " " & FormatNumber(tx2, Decimals1)
                End If

                frm6.Label11.Text = taxname1 & ": " & sign & " " & FormatNumber(tx, Decimals1)

                ' Appends the total to Label10's existing text rather than replacing it.
                frm6.Label10.Text = frm6.Label10.Text & sign & " " & FormatNumber(gt, Decimals1)

                'the collected and change due part is only printed for a cash payment
                If payment = "Cash" Then

                    If RefundPrint = False Then
                        If amtcol > 0 Then
                            frm6.Label19.Visible = True
                            frm6.Label20.Visible = True
                            frm6.Label19.Text = collectedLabel & sign & " " & FormatNumber(amtcol, Decimals1)
                            ' Change is amtcol minus gt, so 20.00 collected on a 17.25 total
                            ' prints 2.75.
                            frm6.Label20.Text = changeDueLabel & sign & " " & FormatNumber(amtcol - gt, Decimals1)
                        End If
                    Else
                        frm6.Label19.Visible = True
                        frm6.Label19.Text = changeDueLabel & sign & " " & FormatNumber(RefundAmt, Decimals1)
                    End If


                End If
                ' Tests two-letter windows that start within the first Len-1 characters. For "CC
                ' Visa" (length 7), positions 1 to 6 are checked and the match at 1 is found.
                Dim LenSTR As Integer = 1
                For LenSTR = 1 To Len(Trim(payment)) - 1
                    If Trim(UCase(Mid(payment, LenSTR, 2))) = "CC" Then
                        'signature line for a credit card payment
                        frm6.Label13.Text = "X____________________________"
                        ' Moving the loop variable to Len-1 makes Next step past the upper bound,
                        ' so the loop ends after the first match.
                        LenSTR = Len(Trim(payment)) - 1
                    End If
                Next

                frm6.PrintForm6()


                SharePrinter.Printer.EndDoc()
                frm6.List1.EndUpdate()
                frm6.List2.EndUpdate()
                frm6.List3.EndUpdate()
                frm6.List7.EndUpdate()
                frm6.List8.EndUpdate()

                frm6.Close()
                sql_con.Close()
            Else 'if we have a laser printer

                'print the form
                If IsNumeric(ReceiptPrinterData) Then
                    ' Non-Form6 route: PrintDocument1 on the receipt printer with zero margins,
                    ' drawn by Form1's handler.
                    Form1.PrintDocument1.PrinterSettings.PrinterName = PrinterSettings.InstalledPrinters(Val(ReceiptPrinterData))
                End If

                Dim pageSettings As New System.Drawing.Printing.PageSettings
                'apply custom defaults
                With pageSettings
                    .Margins.Left = 0
                    .Margins.Right = 0
                    .Margins.Top = 0
                    .Margins.Bottom = 0
                    .Landscape = False
                End With
                Form1.PrintDocument1.DefaultPageSettings = pageSettings

                Form1.PrintDocument1.Print()
            End If
        Else
            'we hove no printer defined or all orders are printed in the table receipts
            OpenCross()
            ' Same cross insert as the printing branch, without any printout.
            sql_con = New SQLiteConnection(SQLConnectionString)
            sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
            sql_con.Open()
            While rowcnt <= form1.DataGridView1.RowCount - 1
                pid1 = form1.DataGridView1.Rows(rowcnt).Cells("itemno").Value
                pric = form1.DataGridView1.Rows(rowcnt).Cells("price").Value
                qty2 = form1.DataGridView1.Rows(rowcnt).Cells("qty").Value
                item = form1.DataGridView1.Rows(rowcnt).Cells("itemid").Value
                descp = form1.DataGridView1.Rows(rowcnt).Cells("description").Value
                taxp = form1.DataGridView1.Rows(rowcnt).Cells("tax").Value
                taxpr2 = form1.DataGridView1.Rows(rowcnt).Cells("tax2").Value
                supp = form1.DataGridView1.Rows(rowcnt).Cells("supply").Value
                rowcnt += 1
                tx = FormatNumber(CSng(form1.Text2.Text), Decimals1)
                tx2 = FormatNumber(CSng(form1.Text8.Text), Decimals1)
                gt = FormatNumber(CSng(form1.Text5.Text), Decimals1)
                Dim sqladdformdata As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (invoiceid,lineid,itemid,qty,supply,price,tax,tax2,customerid) VALUES (@invoiceid, @lineid, @itemid, @qty, @supply, @price, @tax, @tax2, @customerid)", sql_con)
                sqladdformdata.Parameters.AddWithValue("@invoiceid", invoiceid)
                sqladdformdata.Parameters.AddWithValue("@lineid", pid1)
                sqladdformdata.Parameters.AddWithValue("@itemid", item)
                sqladdformdata.Parameters.AddWithValue("@qty", qty2)
                sqladdformdata.Parameters.AddWithValue("@supply", supp)
                sqladdformdata.Parameters.AddWithValue("@price", pric)
                sqladdformdata.Parameters.AddWithValue("@tax", taxp)
                sqladdformdata.Parameters.AddWithValue("@tax2", taxpr2)
                sqladdformdata.Parameters.AddWithValue("@customerid", customerid)
                sqladdformdata.ExecuteNonQuery()
            End While


        End If

        OpenSalesGrid()
        sql_con = New SQLiteConnection(SQLConnectionString)
        sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
        sql_con.Open()

        ' The sales-grid rows are kept; only their quantities are set to 0.
        Dim sqlcmdupdqty As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET qty = 0", sql_con)
        sqlcmdupdqty.ExecuteNonQuery()
        sql_con.Close()
        'Reprint the signature part for a credit card sale
        SignatureCaptureDevice = False
        ' VB evaluates And before Or, so "CC" at characters 11 and 12 of payment triggers the
        ' reprint on its own. A leading "CC" also needs a processor other than "none".
        If Left(Trim(payment), 2) = "CC" And Not CCProcessing = "none" And SignatureCaptureDevice = False Or Mid(Trim(payment), 11, 2) = "CC" Then
            CreditReprint()
        Else
            SignatureCaptureDevice = False
        End If

        PreAuthorization = False


        form1.Button7_Click(Nothing, New System.EventArgs) 'reset the table variable
        Tendering = False



        TipReceiptHeader = False
        TipReceiptFooterVar = False
        FromTable = False ' set from table value == false as of the print of the protocol and re-enable printing to Table print
        FromTableNo = ""
        MultiPayAmnts = "" 'multpayment amounts reset blnk variable
        table1 = "" 'table number when a sale is made from a table
        ' Puts the logged-in employee back as salesperson for the next sale.
        ResetSalesPerson()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Removes the current sale's lines from the table order. Each SalesGrid line claims one
    ''' TableGrid row of table FromTableNo with the same qty and ItemID, so duplicates remove one
    ''' stored row per line and never two rows for one line.
    ''' </summary>
    Private Sub DeleteFromTable()
        OpenSalesGrid()
        Dim sql_con = New SQLiteConnection(SQLConnectionString)
        Dim sqlcmd As SQLiteCommand
        ' memsales columns: 0 is qty, 1 is ItemID, 2 is the claimed IdentityColumn ("none" until
        ' claimed), and 3 is Description.
        Dim memsales(,) As String, rowcntdn As Short, rows2 As Integer, r As Short, sqlreader As SQLiteDataReader

        'Get information from grid
        sqlcmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString, sql_con)
        sql_con.Open()
        rows2 = sqlcmd.ExecuteScalar
        sql_con.Close()
        sql_con = New SQLiteConnection(SQLConnectionString)
        sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
        sql_con.Open()
        sqlreader = sqlcmd.ExecuteReader()
        ' Sized from the COUNT taken just before, so the reader must not return more rows than
        ' were counted.
        If rows2 > 0 Then
            ReDim memsales(rows2 - 1, 3)
            While sqlreader.Read
                'Put information from grid to local variables
                memsales(rowcntdn, 0) = sqlreader("qty").ToString
                memsales(rowcntdn, 1) = sqlreader("ItemID").ToString
                memsales(rowcntdn, 2) = "none"
                memsales(rowcntdn, 3) = sqlreader("Description").ToString
                rowcntdn += 1
            End While
        End If
        sqlreader.Close()
        sql_con.Close()


        If rowcntdn > 0 Then
            'now delete from the grid using the IdentityColumn (PK)
            OpenTableGrid()
            sql_con = New SQLiteConnection(SQLConnectionString)
            sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
            sql_con.Open()
            sqlreader = sqlcmd.ExecuteReader()
            ' A TableGrid row already claimed by an earlier line is skipped, so no row is matched
            ' twice.
            While sqlreader.Read
                Dim found As Boolean = False
                For r = 0 To rowcntdn - 1
                    If memsales(r, 2) = sqlreader("IdentityColumn").ToString Then
                        found = True
                    End If
                Next

                If Not found Then
                    For r = 0 To rowcntdn - 1
                        'Service Charge items are matched on their first 14 characters only
                        If Left(Trim(LCase(memsales(r, 1))), 14) = "service charge" And Len(Trim(memsales(r, 3))) > 15 And Len(Trim(sqlreader("ItemID").ToString)) > 15 Then
                            If sqlreader("tablename").ToString = FromTableNo And memsales(r, 0) = sqlreader("qty").ToString And Left(Trim(LCase(memsales(r, 1))), 14) = Left(Trim(LCase(sqlreader("ItemID").ToString)), 14) And memsales(r, 2) = "none" Then
                                memsales(r, 2) = sqlreader("IdentityColumn").ToString
                                Exit For
                            End If

                        ElseIf sqlreader("tablename").ToString = FromTableNo And memsales(r, 0) = sqlreader("qty").ToString And memsales(r, 1) = sqlreader("ItemID").ToString And memsales(r, 2) = "none" Then
                            memsales(r, 2) = sqlreader("IdentityColumn").ToString
                            Exit For
                        End If
                    Next
                End If
            End While
            ' Runs after the reader has been read to its end, on the same connection. A line that
            ' stayed "none" deletes only a row whose IdentityColumn equals that text.
            For r = 0 To rowcntdn - 1
                sqlcmd = New SQLiteCommand("DELETE FROM " & TableString & " WHERE IdentityColumn = @IdentityColumn", sql_con)
                sqlcmd.Parameters.AddWithValue("@IdentityColumn", memsales(r, 2))
                sqlcmd.ExecuteNonQuery()
            Next
            sqlreader.Close()
            sql_con.Close()
        End If


    End Sub

    ''' <summary>
    ''' Header used for tip and table receipts. It differs from ReceiptHeader in that it can reload
    ''' the invoice number, leaves it out for table receipts, and stamps the current date and time
    ''' for both.
    ''' </summary>
    Public Sub ReceiptHeaderNoKick()
        '********************************************

        Dim invoiceLabel As String
        invoiceLabel = "Invoice #: "
        Dim registerLabel As String
        registerLabel = "Register ID: "
        Dim locationLabel As String
        locationLabel = "Location: "
        Dim dateTimeLabel As String
        dateTimeLabel = "Date and time: "
        Dim employeeLabel As String
        employeeLabel = "Employee: "
        Dim forLabel As String
        forLabel = "For: "
        Dim prwdth As Single
        'print logo if we have one
        If logo <> "none" And FExists(logo) = True And ReceiptLogo = True Then
            Dim myImage As Image = Image.FromFile(logo)
            Dim h As Double
            Dim w As Double
            Dim wnt, pcnt, sclval As Double
            Dim h1, w1 As Integer
            Dim scl As Single
            Dim imagewidthroundup, imageheightroundup As Integer
            Dim retry As Boolean
            ' Logo size converted to twips so it can be compared with the printer's ScaleWidth.
            h = VB6.PixelsToTwipsY(myImage.Height)
            w = VB6.PixelsToTwipsX(myImage.Width)
            ' wnt is the width left after the Hpm margin. With ScaleWidth 4000 and Hpm 5 it is
            ' 3800, so a 3000-wide logo is centred at (3800-3000)/2 = 400, and a 5000-wide logo is
            ' scaled by 0.76 to 3800.
            wnt = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100)
            If w <= wnt Then
                prwdth = (wnt - w) / 2
                scl = 1
            Else
                prwdth = 0
                scl = wnt / w
            End If

            imagewidthroundup = CInt(w * scl)
            ' Width-to-height ratio, used so the scaled height keeps the logo's proportions.
            pcnt = w / h
            imageheightroundup = CInt(imagewidthroundup / pcnt)

            w1 = imagewidthroundup
            h1 = imageheightroundup
            retry = True
            ' If creating or painting the bitmap raises error 5, the width is reduced one unit at
            ' a time until width divided by the rounded height equals the original ratio exactly.
            ' The logo is then re-centred and drawing is tried again.
            Do While retry = True
                Try
                    Using bmp As New System.Drawing.Bitmap(w1, h1)
                        Using g As Graphics = Graphics.FromImage(bmp)
                            g.DrawImage(myImage, 0, 0, w1, h1)


                            SharePrinter.Printer.PaintPicture(bmp, prwdth, 0, w1, h1)
                        End Using
                    End Using
                    retry = False
                Catch ex As Exception
                    If Err.Number = 5 Then
                        retry = True
                        imagewidthroundup -= 1
                        imageheightroundup = CInt(imagewidthroundup / pcnt)
                        sclval = imagewidthroundup / imageheightroundup
                        Do Until pcnt = sclval
                            imagewidthroundup -= 1
                            imageheightroundup = CInt(imagewidthroundup / pcnt)
                            sclval = imagewidthroundup / imageheightroundup
                            w1 = imagewidthroundup
                            h1 = imageheightroundup
                        Loop
                        prwdth = (wnt - w1) / 2
                    Else
                        retry = False
                    End If
                End Try

            Loop
            myImage.Dispose()


            ' Moves the print cursor below the logo so the text does not overlap it.
            SharePrinter.Printer.CurrentY = h1
            SharePrinter.Printer.Print()
        End If

        ' Reads invnum from the first Setup row at dbpath and prints invnum + 1, overwriting the
        ' global invoiceid. For example, 1041 gives "1042".
        If TipReceiptFooterVar = True Then ' if it is a tip receipt then get the receipt number 
            OpenSetupNT()
            Dim sql_con = New SQLiteConnection(SQLConnectionString)
            Dim sqlreader As SQLiteDataReader
            Dim cmdt As SQLiteCommand
            sql_con.Open()
            cmdt = New SQLiteCommand(SqlCommandString, sql_con)
            sqlreader = cmdt.ExecuteReader
            While sqlreader.Read
                bii = CInt(sqlreader("invnum").ToString)
                invoiceid = CStr(bii + 1)
                Exit While
            End While
            sqlreader.Close()
            sql_con.Close()
        End If
        'print the invoice number as a barcode
        If BarcodeReceipt Then
            SharePrinter.Printer.FontName = BarcodeFont1

            SharePrinter.Printer.FontSize = ReceiptFontSize
            ' Centring formula: (usable width - text width) / 2. With a usable width of 3514 and a
            ' text width of 1200, printing starts at 1157.
            SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth("*" & invoiceid & "*")) / 2)
            SharePrinter.Printer.Print("*" & invoiceid & "*")
            SharePrinter.Printer.Print()
        End If

        'print company and owner information here

        '*************************************************
        'print local name
        SharePrinter.Printer.FontName = ReceiptFontName
        SharePrinter.Printer.FontSize = ReceiptFontSize
        SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(CompanyName1)) / 2)
        SharePrinter.Printer.Print(CompanyName1)
        SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(CompanyPhone)) / 2)
        SharePrinter.Printer.Print(CompanyPhone)
        SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(CompanyAddress)) / 2)
        SharePrinter.Printer.Print(CompanyAddress)
        '**************************************************

        SharePrinter.Printer.Print()
        ' Table receipts leave out the invoice number.
        If Not TableReceipt = True Then
            SharePrinter.Printer.Print(invoiceLabel & invoiceid)
            SharePrinter.Printer.Print()
        End If
        ' Saves the row so the location can be printed at the right-hand end of the same line as
        ' the register.
        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(registerLabel & register)
        'If available, print location to the right hand corner
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(locationLabel & CompanyLocation)
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(locationLabel & CompanyLocation)

        ' Tip and table receipts show the time of printing rather than the stored sale time.
        If TipReceiptFooterVar = True Or TableReceipt = True Then
            dd = CStr(CDate(Today.ToShortDateString))
            tt = CStr(CDate(TimeOfDay.ToShortTimeString))
        End If
        SharePrinter.Printer.Print(dateTimeLabel & dd & " / " & tt)
        If Not salesperson = "none" And Not salesperson = "" Then
            SharePrinter.Printer.Print(employeeLabel & EmpFN & " " & EmpLN)
        End If
        SharePrinter.Printer.Print()
        If Not table1 = "" Then
            SharePrinter.Printer.Print(forLabel & table1)
        End If
        SharePrinter.Printer.Print()
        ' Grows by one dash until the rule is at least as wide as the usable width. The footers
        ' reuse the result.
        Line1 = "-"

        'Tries to draw the max width that the receipt printer can impart the graph
        While SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 > SharePrinter.Printer.TextWidth(Line1)
            Line1 = Line1 & "-"
        End While
        SharePrinter.Printer.Print(Line1)
    End Sub
    ''' <summary>
    ''' Standard sale receipt header. It always prints the invoice number and uses dd and tt exactly
    ''' as the caller left them.
    ''' </summary>
    Public Sub ReceiptHeader()
        Dim invoiceLabel As String
        invoiceLabel = "Invoice #: "
        Dim registerLabel As String
        registerLabel = "Register ID: "
        Dim locationLabel As String
        locationLabel = "Location: "
        Dim dateTimeLabel As String
        dateTimeLabel = "Date and time: "
        Dim employeeLabel As String
        employeeLabel = "Employee: "
        Dim forLabel As String
        forLabel = "For: "
        Dim prwdth As Single

        'print logo if we have one
        If logo <> "none" And FExists(logo) = True And ReceiptLogo = True Then
            Dim myImage As Image = Image.FromFile(logo)
            Dim h As Double
            Dim w As Double
            Dim wnt, pcnt, sclval As Double
            Dim h1, w1 As Integer
            Dim scl As Single
            Dim imagewidthroundup, imageheightroundup As Integer
            Dim retry As Boolean
            h = VB6.PixelsToTwipsY(myImage.Height)
            w = VB6.PixelsToTwipsX(myImage.Width)
            ' Same margin-reduced width and centring rule as in ReceiptHeaderNoKick.
            wnt = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100)
            If w <= wnt Then
                prwdth = (wnt - w) / 2
                scl = 1
            Else
                prwdth = 0
                scl = wnt / w
            End If

            imagewidthroundup = CInt(w * scl)
            pcnt = w / h
            imageheightroundup = CInt(imagewidthroundup / pcnt)

            w1 = imagewidthroundup
            h1 = imageheightroundup
            retry = True
            ' Retries at a smaller size only after error 5, keeping the width-to-height ratio
            ' exact before the next attempt.
            Do While retry = True
                Try
                    Using bmp As New System.Drawing.Bitmap(w1, h1)
                        Using g As Graphics = Graphics.FromImage(bmp)
                            g.DrawImage(myImage, 0, 0, w1, h1)


                            SharePrinter.Printer.PaintPicture(bmp, prwdth, 0, w1, h1)
                        End Using
                    End Using
                    retry = False
                Catch ex As Exception
                    If Err.Number = 5 Then
                        retry = True
                        imagewidthroundup -= 1
                        imageheightroundup = CInt(imagewidthroundup / pcnt)
                        sclval = imagewidthroundup / imageheightroundup
                        Do Until pcnt = sclval
                            imagewidthroundup -= 1
                            imageheightroundup = CInt(imagewidthroundup / pcnt)
                            sclval = imagewidthroundup / imageheightroundup
                            w1 = imagewidthroundup
                            h1 = imageheightroundup
                        Loop
                        prwdth = (wnt - w1) / 2
                    Else
                        retry = False
                    End If
                End Try

            Loop
            myImage.Dispose()


            SharePrinter.Printer.CurrentY = h1
            SharePrinter.Printer.Print()
        End If

        ' Barcode line centred in BarcodeFont1; the receipt font is restored just after for the
        ' company block.
        If BarcodeReceipt Then
            SharePrinter.Printer.FontName = BarcodeFont1

            SharePrinter.Printer.FontSize = ReceiptFontSize
            SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth("*" & invoiceid & "*")) / 2)
            SharePrinter.Printer.Print("*" & invoiceid & "*")
            SharePrinter.Printer.Print()
        End If

        'print company and owner information here

        '*************************************************
        'print local name
        SharePrinter.Printer.FontName = ReceiptFontName
        SharePrinter.Printer.FontSize = ReceiptFontSize
        SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(CompanyName1)) / 2)
        SharePrinter.Printer.Print(CompanyName1)
        SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(CompanyPhone)) / 2)
        SharePrinter.Printer.Print(CompanyPhone)
        SharePrinter.Printer.CurrentX = (((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(CompanyAddress)) / 2)
        SharePrinter.Printer.Print(CompanyAddress)
        '**************************************************

        SharePrinter.Printer.Print()

        SharePrinter.Printer.Print(invoiceLabel & invoiceid)
        SharePrinter.Printer.Print()
        ' Register on the left and location on the right share this row.
        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(registerLabel & register)
        'If available, print location to the right hand corner
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(locationLabel & CompanyLocation)
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(locationLabel & CompanyLocation)


        'print date and employee or salesperson id
        '*****************************************************************************************************************************
        SharePrinter.Printer.Print(dateTimeLabel & dd & " / " & tt)
        If Not salesperson = "none" And Not salesperson = "" Then
            SharePrinter.Printer.Print(employeeLabel & EmpFN & " " & EmpLN)
        End If
        SharePrinter.Printer.Print()
        If Not table1 = "" Then
            SharePrinter.Printer.Print(forLabel & table1)
        End If
        SharePrinter.Printer.Print()
        Line1 = "-"

        'Tries to draw the max width that the receipt printer can impart the graph
        While SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 > SharePrinter.Printer.TextWidth(Line1)
            Line1 = Line1 & "-"
        End While
        SharePrinter.Printer.Print(Line1)

    End Sub
    ''' <summary>
    ''' Prints the totals block, item count, payment, optional customer details, card signature
    ''' line, cash lines and closing messages. It relies on Line1, taxname1, taxname2, tx and tx2
    ''' having been set earlier.
    ''' </summary>
    Public Sub ReceiptFooter()
        'print end of form
        'prepare form for the footer of the receipt:


        'Finish up here 
        Dim c2 As Short
        Dim grandtotal, taxp, supp As Single
        ' The SubTotal line shows Form1.Text3 plus Form1.Text4, each rounded to Decimals1 before
        ' adding.
        supp = FormatNumber(CSng(form1.Text3.Text), Decimals1)
        taxp = FormatNumber(CSng(form1.Text4.Text), Decimals1)
        grandtotal = supp + taxp
        Dim subTotalLabel As String
        subTotalLabel = "SubTotal: "

        Dim totalLabel As String
        totalLabel = "TOTAL: "
        Dim collectedLabel As String
        collectedLabel = "Collected: "
        Dim changeDueLabel As String
        changeDueLabel = "Change Due: "
        Dim itemCountLabel As String
        itemCountLabel = "# of Items: "
        Dim paymentMethodLabel As String
        paymentMethodLabel = "Payment Method: "
        Dim cstm As String
        cstm = "Customer ID: "
        Dim ctmr As String
        ctmr = "Customer: "
        Dim ha As String
        ha = "Home: "
        Dim ce As String
        ce = "Cell: "
        Dim wo As String
        wo = "Work: "
        If ReceiptReprint = True Then 'special consideration for a receipt reprint
            ' On a reprint the subtotal is gt minus both taxes, each rounded first. For example,
            ' 10.80 - 0.70 - 0.10 gives 10.00.
            grandtotal = FormatNumber(CSng((FormatNumber(gt, Decimals1)) - FormatNumber(tx, Decimals1) - FormatNumber(tx2, Decimals1)), Decimals1) 'handle a currency rounding canot add a full precision number because of rounding error
            ReceiptReprint = False 'set to false immadiately so that it cant be the case that the Variable will stay on forever with this value
        Else
            ' Normal receipts take the total from Form1.Text5.
            gt = FormatNumber(CSng(form1.Text5.Text), Decimals1)
        End If
        SharePrinter.Printer.Print(Line1)
        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(subTotalLabel)
        ' Measures the amount with two spaces but prints it with one, leaving one space of gap at
        ' the right edge.
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(grandtotal, Decimals1))
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(sign & " " & FormatNumber(grandtotal, Decimals1))

        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(taxname1 & ": ") 'changed tax label to show tax name rather than invariably showing VAT even in countries without such a concept.

        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(tx, Decimals1))
        SharePrinter.Printer.CurrentY = currY

        SharePrinter.Printer.Print(sign & " " & FormatNumber(tx, Decimals1))
        If Trim(taxname2) <> "none" Then
            currY = SharePrinter.Printer.CurrentY

            SharePrinter.Printer.Print(taxname2 & ": ")

            SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(tx2, Decimals1))
            SharePrinter.Printer.CurrentY = currY

            SharePrinter.Printer.Print(sign & " " & FormatNumber(tx2, Decimals1))
        End If
        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(totalLabel)

        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(gt, Decimals1))
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(sign & " " & FormatNumber(gt, Decimals1))

        SharePrinter.Printer.Print(Line1)
        SharePrinter.Printer.Print(itemCountLabel & " " & QtyTotal)
        SharePrinter.Printer.Print(paymentMethodLabel & payment)
        ' A customer ID of 0 means no customer, and the whole customer block is skipped.
        If Trim(CStr(customerid)) <> "0" Then
            SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(cstm & CStr(customerid))
            SharePrinter.Printer.Print(cstm & CStr(customerid))
            SharePrinter.Printer.Print()
            If CustomerName = True Then ' Customer Settings
                ' The name and everything under it print only when both the first and last names
                ' differ from "none".
                If Not (Lname = "none" Or FName = "none") Then
                    SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(ctmr & FName & " " & Lname)
                    SharePrinter.Printer.Print(ctmr & FName & " " & Lname)
                    If CustomerAddress = True Then ' SPECIAL SETTINGS FOR ADDITIONAL RECEIPT INFORMATION SETTINGS
                        If Not Address = "none" Then
                            SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Address)
                            SharePrinter.Printer.Print(Address)
                            SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(city & ", " & State & " " & Zip)
                            SharePrinter.Printer.Print(city & ", " & State & " " & Zip)
                            SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Country)
                            SharePrinter.Printer.Print(Country)
                        End If
                    End If

                    If CustomerPhone = True Then ' SPECIAL SETTINGS FOR ADDITIONAL RECEIPT INFORMATION SETTINGS
                        ' Each of the Home, Cell and Work lines prints when its number is not "none".
                        If Not (home = "none" And Cell = "none" And Work = "none") Then
                            If Not home = "none" Then
                                SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(ha & home)
                                SharePrinter.Printer.Print(ha & home)
                            End If
                            If Not Cell = "none" Then
                                SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(ce & Cell)
                                SharePrinter.Printer.Print(ce & Cell)
                            End If
                            If Not Work = "none" Then
                                SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(wo & Work)
                                SharePrinter.Printer.Print(wo & Work)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        'signature line for a credit card payment
        '*********************************

        For c2 = 1 To Len(Trim(payment)) - 1
            ' Same "CC" scan as FinishSale, but here it prints a centred signature line with blank
            ' lines around it.
            If Trim(UCase(Mid(payment, c2, 2))) = "CC" Then
                SharePrinter.Printer.Print()
                SharePrinter.Printer.CurrentX = ((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth("X____________________________")) / 2
                SharePrinter.Printer.Print("X____________________________")
                SharePrinter.Printer.Print()
                c2 = Len(Trim(payment)) - 1
            End If
        Next


        ' Payment must be exactly "Cash"; variants with other text get no collected or change
        ' lines.
        If payment = "Cash" Then
            If RefundPrint = False Then
                If amtcol > 0 Then
                    SharePrinter.Printer.Print(collectedLabel & sign & " " & FormatNumber(amtcol, Decimals1))
                    SharePrinter.Printer.Print(changeDueLabel & sign & " " & FormatNumber(amtcol - gt, Decimals1))

                End If
            Else
                SharePrinter.Printer.Print(changeDueLabel & sign & " " & FormatNumber(RefundAmt, Decimals1))
            End If
        End If
        SharePrinter.Printer.Print()

        SharePrinter.Printer.CurrentX = ((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(endmsg)) / 2
        SharePrinter.Printer.Print(endmsg)
        SharePrinter.Printer.CurrentX = ((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(endmsg2)) / 2
        SharePrinter.Printer.Print(endmsg2)
        SharePrinter.Printer.CurrentX = ((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(endmsg3)) / 2
        SharePrinter.Printer.Print(endmsg3)
        ' Cleared so the next receipt does not show this sale's collected amount.
        amtcol = 0

    End Sub
    ''' <summary>
    ''' Reads the custinfo switch from Setup in RM.db3. When it is on, the Form5 dialog is shown.
    ''' Otherwise the first blank customer (Lname "none") is reused, or a new one is created from
    ''' the CustNum counter, and the sale is finished with that customerid.
    ''' </summary>
    Public Sub CustomerInfo()
        'insert customer info here
        Dim x As Integer, custid As String, sql_con As SQLiteConnection
        Dim ci As Boolean
        OpenSetup() 'open setup for receipt options
        sql_con = New SQLiteConnection(SQLConnectionString)
        sql_con.Open()
        Dim sqlcmd, cmd As SQLiteCommand
        Dim sqlreader As SQLiteDataReader
        Dim [rem] As Boolean = False
        sqlcmd = New SQLiteCommand("SELECT * FROM " & TableString, sql_con)
        sqlreader = sqlcmd.ExecuteReader()
        While sqlreader.Read
            ' Only the first Setup row is read, because the loop exits after one pass.
            If sqlreader("custinfo") = True Then
                ci = True
            Else
                ci = False
            End If
            Exit While
        End While
        sqlreader.Close()
        sql_con.Close()
        If ci = True Then
            With Form5
                .ShowDialog()
            End With
        Else 'If a customer Info or record is not needed then immediately continue and let it happen naturally.
            ''''''open Customer database''''''
            OpenCustomer() 'Open Customer
            'check if blank records are there in the database and use them
            sql_con = New SQLiteConnection(SQLConnectionString)
            sql_con.Open()
            sqlcmd = New SQLiteCommand("SELECT * FROM " & TableString, sql_con)
            sqlreader = sqlcmd.ExecuteReader()
            While sqlreader.Read
                ' Trimmed and case-insensitive check, so "None" or " none " also marks a reusable
                ' blank record.
                If "none" = Trim(LCase(sqlreader("Lname").ToString)) Then
                    [rem] = True
                    custid = sqlreader("customerid").ToString
                    Exit While
                End If
            End While
            sqlreader.Close()
            sql_con.Close()
            If Not [rem] = True Then 'If there is no blank record then pick up the latest customer number here from setup and increment it for a new customer.
                'open setup database
                OpenSetupNT()
                sql_con = New SQLiteConnection(SQLConnectionString)
                sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
                sql_con.Open()
                sqlreader = sqlcmd.ExecuteReader()
                While sqlreader.Read
                    ' The counter read here is increased by UPDATE on the same connection. For
                    ' example, CustNum 57 gives custid 58 and stores 58.
                    x = CInt(sqlreader("CustNum").ToString)
                    Exit While
                End While
                custid = CStr(x + 1)
                cmd = New SQLiteCommand("UPDATE " & TableString & " SET CustNum = CustNum + 1", sql_con)
                cmd.ExecuteNonQuery()
                sqlreader.Close()
                sql_con.Close()
                'Create a blank customer record for the item sold          
                OpenCustomer()
                sql_con = New SQLiteConnection(SQLConnectionString)
                sqlcmd = New SQLiteCommand(SqlCommandString, sql_con)
                sql_con.Open()
                ' The new record holds only the id and an explanatory comment.
                cmd = New SQLiteCommand("INSERT INTO " & TableString & " (customerid,Comments) VALUES (@customerid, @Comments)", sql_con)
                cmd.Parameters.AddWithValue("@customerid", custid)
                cmd.Parameters.AddWithValue("@Comments", "This is a blank record - management did not want to collect customer info")
                cmd.ExecuteNonQuery()
                sql_con.Close()
            End If
            ' The string id is converted to Integer on assignment, so it must be numeric.
            customerid = custid
            FinishSale()

        End If

    End Sub
    ''' <summary>
    ''' Pins or releases the window without moving or resizing it. When pinning, it returns
    ''' SetWindowPos's result; the release branch replaces that result with False, which converts to
    ''' 0.
    ''' </summary>
    Public Function SetTopMostWindow(ByRef hwnd As Integer, ByRef Topmost As Boolean) As Integer
        'Usage: Put the form to be forced nto the top or release the form and put
        'it not  overlapping the rest of the forms in focus. At a time.
        If Topmost Then
            SetTopMostWindow = SetWindowPos(hwnd, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE)
        Else
            SetTopMostWindow = SetWindowPos(hwnd, HWND_NOTOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE)
            SetTopMostWindow = False
        End If
    End Function
    ''' <summary>
    ''' Shows Form43 modally with the prompt and a default value. Existing text is preselected so
    ''' typing replaces it, and the typed result comes back through inputbox1Result.
    ''' </summary>
    Function inputbox1(ByRef prompt As String, ByRef textbox1 As String) As String
        With Form43
            .Label1.Text = prompt
            .Text1.Text = textbox1
            If .Text1.Text = "" Then
            Else
                .Text1.SelectionStart = 0
                .Text1.SelectionLength = Len(Trim(.Text1.Text))
            End If
            .ShowDialog()
        End With
        Return (inputbox1Result)

    End Function
    ''' <summary>
    ''' Shows Form44 modally with relabelled buttons, and Image3 is shown only when ExitControl is
    ''' True. The choice comes back through msgboxYNresult, which the form sets.
    ''' </summary>
    Function msgboxYN(ByRef prompt As String, Optional ByRef Button1Text As String = "Yes", Optional ByRef Button2Text As String = "No", Optional ByRef ExitControl As Boolean = False) As String
        'this is used in the Valuebox form to allow the form to caputure the selected value.
        With Form44
            .Label1.Text = prompt
            .Button9.Text = Button1Text
            .Button7.Text = Button2Text
            .Image3.Visible = ExitControl
            .Focus()
            .ShowDialog()
        End With
        Return msgboxYNresult
    End Function
    ''' <summary>
    ''' Centres the form on the primary screen with integer division, so a 1024-wide screen and a
    ''' 400-wide form give a left edge of 312. Only Location is applied, so the zero width and
    ''' height are ignored.
    ''' </summary>
    Sub CenterForm(ByRef F As Form)
        F.SetBounds((VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(F.Width)) \ 2)), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(F.Height)) \ 2), 0, 0, BoundsSpecified.Location)
    End Sub
    ''' <summary>
    ''' Uses the working area, which excludes the taskbar. A 1280-wide area and a 300-wide form give
    ''' x = 980. The Manual start position keeps Show from moving the form.
    ''' </summary>
    Public Sub PositionFormBottomRight(ByVal frm As System.Windows.Forms.Form)
        Dim S As Rectangle
        Dim xlpoint As Point

        S = Screen.PrimaryScreen.WorkingArea
        frm.StartPosition = FormStartPosition.Manual

        xlpoint = New Point(S.Right - frm.Width, S.Bottom - frm.Height)

        frm.Location = xlpoint

    End Sub
    ''' <summary>
    ''' Table-receipt footer: the tax lines and total between two rules, with no subtotal, payment
    ''' or closing messages.
    ''' </summary>
    Public Sub TableReceiptFooter()
        Dim z As String


        z = "TOTAL: "
        'print end of form
        SharePrinter.Printer.Print(Line1)

        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(taxname1 & ": ") 'changed tax label to show tax name rather than invariably showing VAT even in countries without such a concept.
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(tx, Decimals1))
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(sign & " " & FormatNumber(tx, Decimals1))
        If Trim(taxname2) <> "none" Then
            currY = SharePrinter.Printer.CurrentY
            SharePrinter.Printer.Print(taxname2 & ": ")
            SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(tx2, Decimals1))
            SharePrinter.Printer.CurrentY = currY
            SharePrinter.Printer.Print(sign & " " & FormatNumber(tx2, Decimals1))
        End If
        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(z)
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(gt, Decimals1))
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(sign & " " & FormatNumber(gt, Decimals1))

        SharePrinter.Printer.Print(Line1)

    End Sub
    ''' <summary>
    ''' Waits until NbSec seconds have elapsed, sleeping briefly between checks. DoEvents runs
    ''' only once before the wait, so the window is not repainted during it.
    ''' </summary>
    Public Sub Pause(ByRef NbSec As Single)
        Dim tmr As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
        System.Windows.Forms.Application.DoEvents()
        Do Until tmr.Elapsed.TotalSeconds >= NbSec
            System.Threading.Thread.Sleep(10)
        Loop
    End Sub
    Function FExists(ByRef OrigFile As String) As Boolean
        Return IO.File.Exists(OrigFile)
    End Function
    ''' <summary>
    ''' Opening the file for read-write with FileShare.None fails when any other handle is open. Any
    ''' exception, including a missing file, returns True.
    ''' </summary>
    Public Function IsFileInUse(ByVal sFile As String) As Boolean
        Try
            Using f As New IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            End Using
        Catch ex As Exception
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Late-bound call to the Windows scripting file-system object, which returns True only for an
    ''' existing folder.
    ''' </summary>
    Function DirExists(ByRef OrigFile As String)
        Dim fd As Object
        fd = CreateObject("Scripting.FileSystemObject")
        Return fd.folderexists(OrigFile)
    End Function
    'Adds in logic to help itentify all the loopback and other interfaces present on this machine
    Public Function GetMACs_AdaptInfo() As String
        ' Collects adapter MAC addresses through WMI, removes "-" and ":", drops repeats and
        ' returns at most four, joined by "*". For example, "00-11-22-33-44-55" twice plus
        ' "AA:BB:CC:DD:EE:FF" gives "001122334455*AABBCCDDEEFF".
        Dim mc As ManagementClass, moc As ManagementObjectCollection, mo As ManagementObject, z() As String, q() As Object, d As Boolean, c As Integer
        Dim x1, x2, x3 As Integer, x4 As Short,
            mytext, netinfo, mytext1 As String, checker As Boolean
        mc = New ManagementClass("Win32_NetworkAdapter")

        moc = mc.GetInstances()
        For Each mo In moc
            d = False
            If Not mo.Item("MacAddress") Is Nothing Then
                ' From OS major version 6 on, WMI's PhysicalAdapter flag decides. Older systems
                ' accept Ethernet adapter types whose description does not contain "MINIPORT".
                If GetOSMajorVerNum() >= 6 Then
                    If CBool(mo.Item("PhysicalAdapter")) = True Then
                        If Trim(mytext) = "" Then
                            mytext = mo.Item("MacAddress").ToString
                        Else
                            mytext = mytext & "*" & mo.Item("MacAddress").ToString
                        End If
                    End If
                Else
                    If Not mo.Item("AdapterType") Is Nothing AndAlso UCase(Left(mo.Item("AdapterType").ToString, 8)) = "ETHERNET" Then
                        If 8 = Len(Trim(mo.Item("Description").ToString)) Then
                            If "MINIPORT" = Trim(UCase(mo.Item("Description").ToString)) Then
                                d = True
                            End If
                        End If
                        If 8 < Len(Trim(mo.Item("Description").ToString)) Then
                            ' Slides an 8-character window along the description, so "MINIPORT" is
                            ' found anywhere in it.
                            For c = 1 To Len(Trim(mo.Item("Description").ToString)) - 8 + 1
                                If "MINIPORT" = Trim(UCase(Mid(mo.Item("Description").ToString, c, 8))) Then
                                    d = True
                                End If
                            Next
                        End If

                        If d = False Then
                            If Trim(mytext) = "" Then
                                mytext = mo.Item("MacAddress").ToString
                            Else
                                mytext = mytext & "*" & mo.Item("MacAddress").ToString
                            End If
                        End If
                    End If
                End If
            End If
            mo.Dispose()
        Next
        ' Separators are removed character by character, leaving only the hex digits and the "*"
        ' joins.
        For x2 = 1 To Len(mytext)
            If Not Mid(mytext, x2, 1) = "-" And Not Mid(mytext, x2, 1) = ":" Then
                mytext1 = mytext1 + Mid(mytext, x2, 1)
            End If
        Next
        q = Trim(mytext1).Split("*")
        For x3 = LBound(q) To UBound(q)
            checker = False
            If x3 > 0 Then
                ' Compares each entry with all earlier ones, so the first occurrence keeps its
                ' place.
                For x4 = x3 - 1 To 0 Step -1
                    If q(x3) = q(x4) Then
                        checker = True
                    End If
                Next
                If checker = False Then
                    netinfo = netinfo & "*" & q(x3)
                End If
            Else
                netinfo = q(x3)
            End If
        Next
        z = Trim(netinfo).Split("*")
        netinfo = ""
        ' Index 0 plus indexes 1 to 3 are kept, so at most four addresses are returned.
        For x1 = LBound(z) To UBound(z)
            If x1 > 0 Then
                If x1 <= 3 Then
                    netinfo = netinfo & "*" & z(x1)
                End If
            Else
                netinfo = z(x1)
            End If
        Next


        Return netinfo
    End Function
    'Sub to clsoeall Forms
    Public Function CloseAllForms()
        ' Closes from the last form back to index 1, because closing removes a form from
        ' OpenForms. OpenForms(0), the first form opened, stays open.
        For i = (Application.OpenForms.Count - 1) To 1 Step -1
            Dim xform As Form = Application.OpenForms(i)
            xform.Close()
        Next
    End Function
    Public Function CloseAllFormsBut1()
        ' Same backward loop, but any form named Form1 is also left open.
        For i = (Application.OpenForms.Count - 1) To 1 Step -1
            Dim xform As Form = Application.OpenForms(i)
            If xform.Name = "Form1" Then

            Else
                xform.Close()
            End If
        Next
    End Function
    ''' <summary>
    ''' Tip-slip footer: taxes and total, then blank TIP and TOTAL lines for writing in by hand,
    ''' then the three closing messages.
    ''' </summary>
    Public Sub TipReceiptFooter()
        'print end of form
        Dim z As String, z1 As String

        z = "TOTAL: "
        z1 = "TIP: "
        'print end of form
        SharePrinter.Printer.Print(Line1)

        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(taxname1 & ": ") 'changed tax label to show tax name rather than invariably showing VAT even in countries without such a concept.
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(tx, Decimals1))
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(sign & " " & FormatNumber(tx, Decimals1))
        If Trim(taxname2) <> "none" Then
            currY = SharePrinter.Printer.CurrentY
            SharePrinter.Printer.Print(taxname2 & ": ")
            SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(tx2, Decimals1))
            SharePrinter.Printer.CurrentY = currY
            SharePrinter.Printer.Print(sign & " " & FormatNumber(tx2, Decimals1))
        End If
        currY = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.Print(z)
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(sign & "  " & FormatNumber(gt, Decimals1))
        SharePrinter.Printer.CurrentY = currY
        SharePrinter.Printer.Print(sign & " " & FormatNumber(gt, Decimals1))

        SharePrinter.Printer.Print(Line1)

        SharePrinter.Printer.Print()

        ' Right-aligned against the width of the label plus ten underscores and a space, one space
        ' wider than what is printed.
        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(z1 & "__________ ")
        SharePrinter.Printer.Print(z1 & "__________")
        SharePrinter.Printer.Print()
        SharePrinter.Printer.Print()

        SharePrinter.Printer.CurrentX = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(z & "__________ ")
        SharePrinter.Printer.Print(z & "__________")
        SharePrinter.Printer.Print()
        SharePrinter.Printer.Print()
        SharePrinter.Printer.CurrentX = ((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(endmsg)) / 2
        SharePrinter.Printer.Print(endmsg)
        SharePrinter.Printer.CurrentX = ((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(endmsg2)) / 2
        SharePrinter.Printer.Print(endmsg2)
        SharePrinter.Printer.CurrentX = ((SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86) - SharePrinter.Printer.TextWidth(endmsg3)) / 2
        SharePrinter.Printer.Print(endmsg3)
    End Sub
    ''' <summary>
    ''' Same flow as inputbox1 but through PassInputForm, returning inputbox1Result.
    ''' </summary>
    Public Function PassInputBox1(ByRef prompt As String, ByRef textbox1 As String) As String
        With PassInputForm
            .Label1.Text = prompt
            .Text1.Text = textbox1
            If .Text1.Text = "" Then
            Else
                .Text1.SelectionStart = 0
                .Text1.SelectionLength = Len(Trim(.Text1.Text))
            End If
            .ShowDialog()
        End With

        Return (inputbox1Result)
    End Function
    'Now get the OS version the main value
    Public Function GetOSMajorVerNum() As String
        ' Returns the OS major version as a string. GetMACs_AdaptInfo compares it numerically with
        ' 6.
        Return Environment.OSVersion.Version.Major
    End Function

    ''' <summary>
    ''' Same flow as inputbox1 but through the CashCollection form.
    ''' </summary>
    Function CashCollectionBox(ByRef prompt As String, ByRef textbox1 As String) As String
        With CashCollection
            .Label1.Text = prompt
            .Text1.Text = textbox1
            If .Text1.Text = "" Then
            Else
                .Text1.SelectionStart = 0
                .Text1.SelectionLength = Len(Trim(.Text1.Text))
            End If
            .ShowDialog()
        End With
        Return (inputbox1Result)
    End Function
    'Gets text between two strings to lastly return the XPath tag
    Function GetStringBetween(ByRef EntireString As String, ByRef FirstString As String, ByRef LastString As String) As String
        ' Returns the trimmed text between the first FirstString and the next LastString after it.
        ' For example, "<A>5.00</A>" gives "5.00". An empty span or a missing LastString returns
        ' "", except that "<AmountApproved>" returns "0.00".
        Dim iStart As Integer = EntireString.IndexOf(FirstString) + Len(FirstString)
        Dim iEnd As Integer = EntireString.IndexOf(LastString, iStart)
        If iEnd - iStart > 0 Then
            GetStringBetween = EntireString.Substring(iStart, iEnd - iStart).Trim()
        Else
            GetStringBetween = ""
            If FirstString = "<AmountApproved>" Then
                GetStringBetween = "0.00"
            End If
        End If
        Return GetStringBetween
    End Function
    ''' <summary>
    ''' Undoes any per-sale salesperson change by restoring the logged-in employee.
    ''' </summary>
    Public Sub ResetSalesPerson()
        salesperson = LoggedInSalesperson
        EmpFN = LoggedInEmpFN
        EmpLN = LoggedInEmpLN
    End Sub
#End Region

End Module
