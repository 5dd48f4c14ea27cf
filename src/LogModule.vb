Imports FTLibrary

Module LogModule

    Public Sub LogMessage(ByVal code As Integer, ByVal message As String)
        Try
            'Don't re-log if the top message in the list is the same
            If globalLog.Count > 0 Then
                If globalLog(globalLog.Count - 1).Code = code And globalLog(globalLog.Count - 1).Message = message Then Exit Sub
            End If

            'Add message to the log
            globalLog.Add(New Log With {.Code = code, .Message = Trim(message)})

            'Save the log
            SaveLog()

        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

End Module
