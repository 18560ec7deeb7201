''' <summary>
''' Helpers for ending Excel and Word automation sessions. The GetMyProcessID routines reset
''' priorSum, then add up the IDs of every running Excel or WINWORD process. When prob is 0, the
''' kill routines first save and close the active workbook or document and quit the application.
''' Whatever prob is, they then try to kill the given process ID.
''' </summary>
Module Killer


    Public Sub GetMyProcessID_excel()
        priorSum = 0
        For Each pid As Process In Process.GetProcessesByName("Excel")
            priorSum = priorSum + pid.Id
        Next
    End Sub
    Public Sub GetMyProcessID_word()
        priorSum = 0
        For Each pid As Process In Process.GetProcessesByName("WINWORD")
            priorSum = priorSum + pid.Id
        Next
    End Sub


    Public Sub kill_excel(ByVal appXls As Object, ByVal xlProcessID As Integer, ByVal prob As Integer)


        If prob = 0 Then

            Dim xlapp As Object
            xlapp = appXls.ActiveWorkbook
        
            xlapp.Save()
            xlapp.Close()
            xlapp = Nothing
            appXls.Quit()

        End If

        ' After a successful Quit the process may already have exited; the empty Catch absorbs the
        ' exception that GetProcessById or Kill then throws.
        Try
            Dim proc As Process = Process.GetProcessById(xlProcessID)
            proc.Kill()
        Catch
        End Try

        appXls = Nothing


    End Sub

    Public Sub kill_word(ByVal appdoc As Object, ByVal xlProcessID As Integer, ByVal prob As Integer)

        If prob = 0 Then

        
            Dim xlapp As Object
            xlapp = appdoc.ActiveDocument

            xlapp.Save()
            xlapp.Close()
            xlapp = Nothing
            appdoc.Quit()

        End If

        Try
            Dim proc As Process = Process.GetProcessById(xlProcessID)
            proc.Kill()
        Catch
        End Try

        appdoc = Nothing
       
    End Sub

End Module
