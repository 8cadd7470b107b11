Option Explicit On
Module Module2

    'Function: fcPrevInstance
    'Description: Check if there's a prior instance of the current procees name. If yes, return TRUE> if no FALSE
    Public Function fcPrevInstance() As Boolean

        'UBound goes from 0 UP so if it's not greater than zero then this is the only instance running

        If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then

            ' Nothing is assigned otherwise, so a lone instance returns the default, False.
            fcPrevInstance = True

        End If

    End Function

End Module
