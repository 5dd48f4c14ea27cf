Imports System.Diagnostics
Imports System.IO

Namespace FTLibrary.FootyEdit

    ''' <summary>
    ''' Video work done through ffmpeg.exe beside the program, reading an AviSynth script.
    ''' </summary>
    Public Class VideoEdit

        ''' <summary>
        ''' Joins the quarters that were cut (those with moments whose VideoLocation exists, which
        ''' ProcessingForm has pointed at each cut file) in quarter order into saveFile, with the
        ''' same AviSynth script and ffmpeg command the FootyEdit forms use. Cut files in the
        ''' temporary folder are deleted afterwards. Returns "Success" or the error.
        ''' </summary>
        Public Shared Function AVISYNTH_CutVideo(ByVal quarters As List(Of VideoQuarter), ByVal saveFile As String, ByVal fps As Integer) As String
            Dim clips As List(Of VideoQuarter) = quarters.Where(Function(q) q.Moments.Count > 0 AndAlso File.Exists(q.VideoLocation)).ToList()
            If clips.Count = 0 Then Return "Error: There are no video clips to join."

            Dim tempFile As String = Path.GetTempFileName()
            Dim scriptFile As String = tempFile & ".avs"
            Try
                Dim programDirectory As String = AppDomain.CurrentDomain.BaseDirectory
                Using scriptWriter As New StreamWriter(scriptFile)
                    scriptWriter.WriteLine("LoadPlugin(""" & Path.Combine(programDirectory, "ffms2.dll") & """)")
                    scriptWriter.WriteLine("Import(""" & Path.Combine(programDirectory, "ffms2.avsi") & """)")
                    scriptWriter.WriteLine(String.Join(" ++ ", clips.Select(Function(q) "FFmpegSource2(""" & q.VideoLocation & """, fpsnum=" & fps & ", fpsden=1)")))
                End Using

                ' The save dialog has already confirmed the overwrite; an old file must not pass
                ' for the new one below.
                If File.Exists(saveFile) Then File.Delete(saveFile)

                Dim startInfo As New ProcessStartInfo(Path.Combine(programDirectory, "ffmpeg.exe"), "-i """ & scriptFile & """ -vcodec libxvid -qscale 3 -y """ & saveFile & """")
                startInfo.UseShellExecute = False
                startInfo.CreateNoWindow = True
                startInfo.WindowStyle = ProcessWindowStyle.Hidden
                Dim exitCode As Integer
                Using ffmpeg As Process = Process.Start(startInfo)
                    ffmpeg.WaitForExit()
                    exitCode = ffmpeg.ExitCode
                End Using

                If exitCode <> 0 OrElse Not File.Exists(saveFile) Then Return String.Format("Error: Unable to join the video clips (ffmpeg exit code {0}).", exitCode)

                For Each clip As VideoQuarter In clips
                    If clip.VideoLocation.StartsWith(Path.GetTempPath(), StringComparison.OrdinalIgnoreCase) Then File.Delete(clip.VideoLocation)
                Next
                Return "Success"
            Catch ex As Exception
                Return "Error: " & ex.Message
            Finally
                Try
                    File.Delete(scriptFile)
                    File.Delete(tempFile)
                Catch
                End Try
            End Try
        End Function

    End Class

End Namespace
