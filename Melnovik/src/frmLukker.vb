' Runs the orderly shutdown of the connection as a state machine driven by a 100 ms timer. Each
' tick advances LukStatus by at most one step, and Antal counts the ticks spent waiting in that
' step. The sequence waits for frmControl's background worker to finish and forces the link closed
' if it has not. When online in the KlokkeKoncert substatus it sends a program-start command and
' repeats the wait and close. It then hands teardown to frmControl and closes this form.
Option Explicit On
Option Strict On


Public Class frmLukker

    ''' <summary>
    ''' Ticks spent in the current wait; every transition resets it to 0 so each wait counts from
    ''' zero.
    ''' </summary>
    Dim Antal As Integer
    ''' <summary>
    ''' Current shutdown step; any value other than those handled closes the form on the next tick.
    ''' </summary>
    Dim LukStatus As Integer

    Private Sub frmLukker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Antal = 0
        LukStatus = 0
        lblStatus.Text = My.Resources.lukkerStatusStart
        ' At 100 ms per tick, a limit of 10 ticks is roughly one second of waiting, 5 ticks half a
        ' second and 3 ticks about 0.3 s.
        Timer1.Interval = 100
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Select Case LukStatus
            Case 0 ' Visning
                lblStatus.Text = My.Resources.lukkerStatus0
                Antal = 0
                LukStatus = 1
            Case 1 ' Vent på at tjekke indlæg stopper af sig selv
                ' Leaves when the worker stops on its own or after 10 ticks, whichever comes
                ' first; nothing is stopped here.
                If frmControl.BackgroundWorker1.IsBusy And Antal < 10 Then
                    lblStatus.Text = My.Resources.lukkerStatus001
                    Antal += 1
                Else
                    Antal = 0
                    LukStatus = 2
                End If
            Case 2 ' Luk kommunikationen
                ' Acts only if the worker outlived the wait: serial mode (1) asks the worker to
                ' cancel, any other mode closes and disposes the shared TCP client.
                If frmControl.BackgroundWorker1.IsBusy Then
                    lblStatus.Text = My.Resources.lukkerStatus002
                    If GenerelleData.PubCommunicationmode = 1 Then 'seriel
                        frmControl.BackgroundWorker1.CancelAsync()
                    Else 'TCP
                        GenerelleData.PubTcpClient.Close()
                        GenerelleData.PubTcpClient.Dispose()
                    End If
                End If
                Antal = 0
                LukStatus = 3
            Case 3 ' Vent på indlæg stopper af sig selv
                If frmControl.BackgroundWorker1.IsBusy And Antal < 10 Then
                    lblStatus.Text = My.Resources.lukkerStatus003
                    Antal += 1
                Else
                    Antal = 0
                    LukStatus = 4
                End If
            Case 4 ' Programstart sendes
                ' A worker still busy after the forced close skips the program-start command and
                ' goes straight to closing the connection.
                If frmControl.BackgroundWorker1.IsBusy Then
                    Antal = 0
                    LukStatus = 99 ' Afslut
                ElseIf GenerelleData.PubOnline And GenerelleData.PubOnlineSubStatus = GenerelleData.bmOnlineSubstatus.KlokkeKoncert Then
                    lblStatus.Text = My.Resources.lukkerStatus004
                    frmControl.IndlaegKommando("PLSTRT", False, "0")
                    Antal = 0
                    LukStatus = 5

                Else
                    Antal = 0
                    LukStatus = 99

                End If
            Case 5 ' Vent på programstart
                ' Fixed 5-tick pause regardless of worker state, before waiting on the worker
                ' again.
                If Antal < 5 Then
                    lblStatus.Text = My.Resources.lukkerStatus005
                    Antal += 1
                Else
                    Antal = 0
                    LukStatus = 6
                End If
            Case 6 ' Vent på indlæg stopper
                If frmControl.BackgroundWorker1.IsBusy And Antal < 10 Then
                    lblStatus.Text = My.Resources.lukkerStatus006
                    Antal += 1
                Else
                    Antal = 0
                    LukStatus = 7
                End If
            Case 7 ' Luk kommunikationen
                ' Same forced close as step 2, applied after the program-start command.
                If frmControl.BackgroundWorker1.IsBusy Then
                    lblStatus.Text = My.Resources.lukkerStatus007
                    If GenerelleData.PubCommunicationmode = 1 Then 'seriel
                        frmControl.BackgroundWorker1.CancelAsync()
                    Else 'TCP
                        GenerelleData.PubTcpClient.Close()
                        GenerelleData.PubTcpClient.Dispose()
                    End If
                End If
                Antal = 0
                LukStatus = 8
            Case 8
                If frmControl.BackgroundWorker1.IsBusy And Antal < 10 Then
                    lblStatus.Text = My.Resources.lukkerStatus008
                    Antal += 1
                Else
                    Antal = 0
                    LukStatus = 99
                End If
            Case 99 ' Luk formen
                lblStatus.Text = My.Resources.lukkerStatus099
                ' Final teardown is left to frmControl, which is told this form is the caller.
                frmControl.CloseConnection("frmLukker")
                Antal = 0
                LukStatus = 100
            Case 100 ' Vent lidt
                If Antal < 3 Then
                    lblStatus.Text = My.Resources.lukkerStatus100
                    Antal += 1
                Else
                    Antal = 0
                    LukStatus = 999
                End If
            Case 999
                Me.Close()
            ' An unexpected state ends the sequence by closing the form.
            Case Else
                Me.Close()
        End Select
    End Sub
    Private Sub Sub_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F1 Or e.KeyCode = Keys.Help Then 'F1 = Hjælp    
            GenerelleFunktionerHjaelp.VisHjaelp(Me, bmHjaelp.frmLukker)
            e.Handled = True
        End If
    End Sub

    Private Sub frmControl_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        ' Plain PrintScreen without modifiers prints the form; every other key is left unhandled.
        If e.KeyCode = Keys.PrintScreen AndAlso Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
            GenerelleData.jpPrtForm.Print(Me)
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
End Class
