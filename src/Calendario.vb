''' <summary>
''' Gestione › Calendario: a month calendar, opened as an MDI child of Principale.
''' </summary>
Public Class Calendario
    Inherits System.Windows.Forms.Form

    Friend WithEvents MonthCalendar1 As New System.Windows.Forms.MonthCalendar

    Public Sub New()
        Me.MonthCalendar1.Location = New System.Drawing.Point(9, 9)
        ' Mono's MonthCalendar draws no day names or dates with the default 8.25-point font; at 8 points it does.
        Me.MonthCalendar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.ClientSize = New System.Drawing.Size(Me.MonthCalendar1.Width + 18, Me.MonthCalendar1.Height + 18)
        Me.Name = "Calendario"
        Me.Text = "Calendario"
    End Sub
End Class
