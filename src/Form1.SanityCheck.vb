' Checks that the five input controls all have non-empty text, returning False if any is blank;
' every check always runs, and the contents are not otherwise validated.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Function sanityCheck() As Boolean
        Dim returnv As Boolean = True
        If CycleSelect.Text = "" Then
            returnv = False
        End If
        If FightLength.Text = "" Then
            returnv = False
        End If
        If MobLevel.Text = "" Then
            returnv = False
        End If
        If ShamanLevel.Text = "" Then
            returnv = False
        End If
        If RaceSelect.Text = "" Then
            returnv = False
        End If
        Return returnv
    End Function

End Class
