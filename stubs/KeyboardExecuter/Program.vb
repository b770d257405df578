' Stand-in for KeyboardExecuter.exe (the helper program that opens an on-screen keyboard, which
' can't be had here). The sale, customer, reservations and mailing-list screens start it from the
' program's folder with no arguments. It hands on to Debian's on-screen keyboard, xvkbd, on the
' display it inherits from the program, and ends without waiting for the keyboard to close.
Imports System.Diagnostics

Namespace Global.KeyboardExecuter

    Public Module Program

        Public Function Main(ByVal args() As String) As Integer
            Try
                Process.Start(New ProcessStartInfo("xvkbd") With {.UseShellExecute = False})
            Catch ex As ComponentModel.Win32Exception
                Console.Error.WriteLine("KeyboardExecuter stand-in: xvkbd can't be started: " & ex.Message)
                Return 1
            End Try
            Return 0
        End Function

    End Module

End Namespace
