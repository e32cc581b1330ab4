' Draws a bordered white panel on the shared GraphicsChart surface and lists up to the fifteen
' most recent seasons, newest first, with each season's title, period and ten player names on one
' row. It reads the module-level NoOfSeasons count and Seasons array. Any exception while drawing
' is caught and shown as a message box instead of being passed to the caller. The brushes and
' fonts are created on each call and released in the Finally block.
Option Strict Off
Option Explicit On

Partial Module ReportProcedures


    Public Sub DisplayReport1()

        Dim BlackBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim WhiteBrush As New System.Drawing.SolidBrush(System.Drawing.Color.White)
        Dim FontTitle As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        Dim FontHeadings As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
        Dim Font As New System.Drawing.Font("Arial", 8)
        Dim i As Integer
        Dim ActualNoOfSeasons As Integer


        Dim line As Integer

        Try
            ' The white fill clears the 752x392 area, then four 2-pixel black strips draw the
            ' border around it.
            GraphicsChart.FillRectangle(WhiteBrush, 80, 200, 752, 392)
            GraphicsChart.FillRectangle(BlackBrush, 80, 200, 2, 390)
            GraphicsChart.FillRectangle(BlackBrush, 80, 200, 750, 2)
            GraphicsChart.FillRectangle(BlackBrush, 830, 200, 2, 390)
            GraphicsChart.FillRectangle(BlackBrush, 80, 590, 752, 2)

            GraphicsChart.DrawString("Seasons' Details", FontTitle, BlackBrush, 398, 205)
            GraphicsChart.DrawString("Title", FontHeadings, BlackBrush, 100, 235)
            GraphicsChart.DrawString("Period", FontHeadings, BlackBrush, 260, 235)
            GraphicsChart.DrawString("Players", FontHeadings, BlackBrush, 410, 235)

            line = 260
            ' With NoOfSeasons = 20 the lower bound is 6, so seasons 20 down to 6 (fifteen rows)
            ' are drawn; with 9 the bound is 1 and all nine seasons appear.
            If NoOfSeasons >= 15 Then
                ActualNoOfSeasons = NoOfSeasons - 14
            Else
                ActualNoOfSeasons = 1
            End If
            ' Counting down puts the newest season at the top; when NoOfSeasons is 0 the loop body
            ' never runs.
            For i = NoOfSeasons To ActualNoOfSeasons Step -1

                GraphicsChart.DrawString(Seasons(i).Title, Font, BlackBrush, 90, line)
                GraphicsChart.DrawString(Seasons(i).Period, Font, BlackBrush, 250, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player1, Font, BlackBrush, 400, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player2, Font, BlackBrush, 440, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player3, Font, BlackBrush, 480, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player4, Font, BlackBrush, 520, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player5, Font, BlackBrush, 560, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player6, Font, BlackBrush, 600, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player7, Font, BlackBrush, 640, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player8, Font, BlackBrush, 680, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player9, Font, BlackBrush, 720, line)
                GraphicsChart.DrawString(Seasons(i).PlayersNames.Player10, Font, BlackBrush, 760, line)

                ' Each row is 20 pixels below the one before, so fifteen rows end at y = 540,
                ' inside the bottom border at 590.
                line = line + 20

            Next
        Catch
            ' When ChangeMade is True, the message also suggests saving the changes.
            If ChangeMade = True Then
                MsgBox("This report is not currently available. Try saving the changes made.")
            Else
                MsgBox("This report is not currently available.")
            End If
        Finally
            ' Finally runs on both the normal and the error path, so these objects are always
            ' disposed.
            BlackBrush.Dispose()
            WhiteBrush.Dispose()
            FontTitle.Dispose()
            FontHeadings.Dispose()
            Font.Dispose()
        End Try

    End Sub

End Module
