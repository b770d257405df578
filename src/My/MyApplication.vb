Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    ' The following events are availble for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active.
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Runs whenever an exception reaches the application framework unhandled. It picks a
        ''' message by reading only the exception's Message text, never its type, so matching
        ''' depends on the exact wording the runtime produces. Each branch shows one modal dialog.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' The handler runs after normal error handling has already failed, so any exception
            ' raised while building or showing a dialog here lands in the Catch below instead of
            ' escaping again.
            Try
                ' This is an exact whole-string comparison after trimming and lowercasing. "
                ' Cannot create ActiveX component. " matches, but a message with any extra text
                ' after the period falls through to the later branches.
                If LCase(Trim(e.Exception.Message)) = "cannot create activex component." Then
                    Dim sMessage As String
                    ' The text is built by repeated concatenation into one string. Each vbNewLine
                    ' pair puts a blank line between the lettered sections A, B and C, while
                    ' sentences within a section are appended directly.
                    sMessage = "There are three common reasons of why this area would be a problem for a user:"
                    sMessage = sMessage & vbNewLine & vbNewLine
                    ' Section A tells the user that the component cannot be created when the
                    ' spreadsheet program is missing, or is a reduced edition without the
                    ' functions used for import and export.
                    sMessage = sMessage & "A) Even though our software totally accommodates the transfer of the data from an Excel table, the software MS Excel 2001 (version 10.0) or newer version is required to be installed on the given PC  for the transfer purposes (after the transfer is completed it is no longer required)."
                    sMessage = sMessage & "So do you have the program MS Excel 2001 (version 10.0) or newer version on your PC? Also please keep in mind that a FULL version of Excel is needed, no stripped down versions like MS Excel Starter will work. MS Excel Starter is a stripped down version of the full Excel program that has very minimal functionality and it does not have the functions that our program uses to export/import data to it. For more info, checkout this Microsoft web page that explains what is stripped down in Excel Starter vs. a full MS Excel program: http://office.microsoft.com/en-us/starter-help/excel-features-that-are-not-fully-supported-in-excel-starter-HA010374501.aspx"
                    sMessage = sMessage & vbNewLine & vbNewLine
                    ' Section B points the user to the Example Table button as the layout their
                    ' own table must follow.
                    sMessage = sMessage & "B) Most of the problems we had so far regarding this area of the software are almost always cases where customers do not get the format of the Excel table right.  In order to eliminate this, we have made an Example Table, which is located in the ""Merge from MS Excel"" menu.  You can locate this menu by going to the data tab, Import from Excel.  Please click on the ""Example Table"" button.  Please make your Excel table is in this exact format or if it is easier for you just fill your items in this table and than use the merge option."
                    sMessage = sMessage & vbNewLine & vbNewLine
                    ' Section C tells the user that a 64-bit office suite cannot work with the
                    ' program's 32-bit components.
                    sMessage = sMessage & "C.) Please make sure that your Office or Word or Excel is of the 32-bit version (64-bit will not be compatible)."
                    sMessage = sMessage & "Our software is a 32-bit software and every component in it (including the components for ""talking"" to your Office or Word or Excel) is a 32 bit component. That being said, this feature will not work on any 64-bit Office, Word or Excel suites."
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "Can you also please do the following so we can identify the problem better: Please open your Excel, then click on the ""FILE"" tab and then click on ""HELP"" then please send us a screen shot of that screen."
                    ' The original exception message becomes the dialog title. This branch sets no
                    ' ExitApplication value, so whether the program continues is left to whatever
                    ' the framework put in e.
                    MessageBox.Show(sMessage, e.Exception.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf Left(LCase(Trim(e.Exception.Message)), 22) = "conversion from string" Then
                    ' Reached when the first 22 characters of the trimmed, lowercased message
                    ' equal "conversion from string". For example, "Conversion from string "1,5"
                    ' to type 'Double' is not valid." matches. Left returns a shorter message
                    ' whole, so anything under 22 characters cannot match.
                    Dim sMessage As String
                    ' The message blames the Windows regional number format and tells the user to
                    ' switch it to English (United States). The steps are grouped by Windows
                    ' version: each group is separated by a blank line, and the steps within a
                    ' group stay on one line behind " >> " markers.
                    sMessage = "This error is showing up because your ""Regional Standards Settings"" (the standard for numbers) in Windows are set to a standard which is incompatible to our software's standards (since our software is developed in the USA [even though it is for world-wide use], it uses USA numbering standards). So all you have to do is change your Windows' Regional Standards Settings (the standard for numbers) to the USA format and this error will disappear. Here is how to do that: "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows 10 :"
                    sMessage = sMessage & " >> Click on the start menu (Windows logo)"
                    sMessage = sMessage & " >> Click on ""Settings"""
                    sMessage = sMessage & " >> Click on ""Time and language"""
                    sMessage = sMessage & " >> Click on ""Region and Language"" on the left side of the screen, then select the format : ""English (United States)"" "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows 8.1 :"
                    sMessage = sMessage & " >> Open your ""Apps"" screen"
                    sMessage = sMessage & " >> Click on the ""PC Settings"" tile."
                    sMessage = sMessage & " >> Click on ""Time and language"" on the left side."
                    sMessage = sMessage & " >> Click on ""Region and Language"" on the left side of the screen, then select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows 7 and 8 :"
                    sMessage = sMessage & " >> Click the Start button (Windows logo)"
                    sMessage = sMessage & " >> Click ""Control Panel"""
                    sMessage = sMessage & " >> Click on the ""Region and Language"" (Windows 7) or just ""Region"" (Windows 8) icon."
                    sMessage = sMessage & " >> Under the Formats tab, select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows Vista :"
                    sMessage = sMessage & " >> Click the Start button (Windows logo)"
                    sMessage = sMessage & " >> Click ""Control Panel"""
                    sMessage = sMessage & " >> Click Clock, Language, and Region, and then click Regional and Language Options."
                    sMessage = sMessage & " >> The Regional and Language Options dialog box appears."
                    sMessage = sMessage & " >> On the Formats tab, select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Microsoft Windows XP :   "
                    sMessage = sMessage & " >> Click ""Start"""
                    sMessage = sMessage & " >> Click ""Control Panel"""
                    sMessage = sMessage & " >> Click Date, Time, Language, and Regional Options."
                    sMessage = sMessage & " >> Click Change the format of numbers, dates, and times."
                    sMessage = sMessage & " >> The Regional and Language Options dialog box appears."
                    sMessage = sMessage & " >> Click the Regional Options tab. "
                    sMessage = sMessage & " >> Under Standards and formats, select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    ' The raw conversion message is again the title, so the failing value and
                    ' target type stay visible. Like the first branch, this one leaves
                    ' e.ExitApplication untouched.
                    MessageBox.Show(sMessage, e.Exception.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf Left(LCase(Trim(e.Exception.Message)), 11) = "la conversi" Then
                    ' Matches when the first 11 trimmed, lowercased characters are "la conversi".
                    ' The text built below is the same as in the previous branch, so any change to
                    ' the regional-settings guidance must be made in both places to keep them
                    ' consistent.
                    Dim sMessage As String
                    sMessage = "This error is showing up because your ""Regional Standards Settings"" (the standard for numbers) in Windows are set to a standard which is incompatible to our software's standards (since our software is developed in the USA [even though it is for world-wide use], it uses USA numbering standards). So all you have to do is change your Windows' Regional Standards Settings (the standard for numbers) to the USA format and this error will disappear. Here is how to do that: "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows 10 :"
                    sMessage = sMessage & " >> Click on the start menu (Windows logo)"
                    sMessage = sMessage & " >> Click on ""Settings"""
                    sMessage = sMessage & " >> Click on ""Time and language"""
                    sMessage = sMessage & " >> Click on ""Region and Language"" on the left side of the screen, then select the format : ""English (United States)"" "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows 8.1 :"
                    sMessage = sMessage & " >> Open your ""Apps"" screen"
                    sMessage = sMessage & " >> Click on the ""PC Settings"" tile."
                    sMessage = sMessage & " >> Click on ""Time and language"" on the left side."
                    sMessage = sMessage & " >> Click on ""Region and Language"" on the left side of the screen, then select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows 7 and 8 :"
                    sMessage = sMessage & " >> Click the Start button (Windows logo)"
                    sMessage = sMessage & " >> Click ""Control Panel"""
                    sMessage = sMessage & " >> Click on the ""Region and Language"" (Windows 7) or just ""Region"" (Windows 8) icon."
                    sMessage = sMessage & " >> Under the Formats tab, select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Windows Vista :"
                    sMessage = sMessage & " >> Click the Start button (Windows logo)"
                    sMessage = sMessage & " >> Click ""Control Panel"""
                    sMessage = sMessage & " >> Click Clock, Language, and Region, and then click Regional and Language Options."
                    sMessage = sMessage & " >> The Regional and Language Options dialog box appears."
                    sMessage = sMessage & " >> On the Formats tab, select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    sMessage = sMessage & vbNewLine & vbNewLine
                    sMessage = sMessage & "In Microsoft Windows XP :   "
                    sMessage = sMessage & " >> Click ""Start"""
                    sMessage = sMessage & " >> Click ""Control Panel"""
                    sMessage = sMessage & " >> Click Date, Time, Language, and Regional Options."
                    sMessage = sMessage & " >> Click Change the format of numbers, dates, and times."
                    sMessage = sMessage & " >> The Regional and Language Options dialog box appears."
                    sMessage = sMessage & " >> Click the Regional Options tab. "
                    sMessage = sMessage & " >> Under Standards and formats, select the format : ""English (United States)"" - Do not worry this doesn't change your language in your Windows, whatever language you had selected should stay intact, you are just changing formatting of dates and numbers to USA formatting standards. "
                    MessageBox.Show(sMessage, e.Exception.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' Fallback for every message not recognized above. The details go into one
                    ' string in the order message, inner exception, stack trace, each followed by
                    ' a blank line.
                    Dim exc_str As String = "Exception Message: " & e.Exception.Message & Environment.NewLine & Environment.NewLine
                    ' The inner-exception section is added only when one exists. Calling ToString
                    ' on Nothing would throw and send control to the Catch instead of showing
                    ' details.
                    If (e.Exception.InnerException IsNot Nothing) Then
                        ' ToString on the inner exception gives its type, message and its own
                        ' stack trace, which is more than the outer Message alone.
                        exc_str &= "Exception InnerException String: " & e.Exception.InnerException.ToString() & Environment.NewLine & Environment.NewLine
                    End If
                    ' If StackTrace is Nothing, Visual Basic's & operator treats it as an empty
                    ' string, so the label still appears with nothing after it.
                    exc_str &= "Exception StackTrace: " & e.Exception.StackTrace & Environment.NewLine & Environment.NewLine

                    ' The details go in the dialog body and the caption asks the user to send a
                    ' screenshot to support. Because the dialog is modal, the next line runs only
                    ' after OK is pressed.
                    MessageBox.Show(exc_str, "Need help with this ERROR? Send a screenshot of it to our Support.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Setting this to False keeps the program running after a generic error. This
                    ' is the only branch that sets it explicitly.
                    e.ExitApplication = False
                End If
            Catch ex As Exception
                ' If anything inside the handler throws, the application is told to end instead of
                ' continuing. The caught exception is neither shown nor recorded.
                e.ExitApplication = True
            End Try
        End Sub

        ''' <summary>
        ''' The constructor in Application.Designer.vb sets IsSingleInstance to True. Because of
        ''' that, a second launch does not open its own forms; the framework raises this event
        ''' inside the copy that is already running. The handler does not read e.CommandLine, so
        ''' arguments given to the second launch are not used here.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            Dim sMessage As String
            ' The text says the second copy will be shut down. This handler does nothing to end
            ' it; that relies on the single-instance behaviour set in the constructor.
            sMessage = "The software is already running one instance, now you are starting a second instance, that is not advised as it can lead to problems. This second instance will be shut down, so please use the first instance that you are already running."
            ' The dialog is shown by the already-running copy and is modal, so that copy's forms
            ' ignore input until the user clicks OK.
            MessageBox.Show(sMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class

End Namespace
