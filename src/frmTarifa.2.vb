' Handles closing and key events for the form. On close, if the session is marked modified, a
' modal yes/no form asks whether to quit without saving, and Risposta is read after it returns. On
' quitting, the autosave files are deleted and the program ends. Every key press or release on the
' form first closes the help form and updates whether Ctrl is held.
Option Explicit On
Imports System.IO

Partial Public Class frmTarifa
    Inherits System.Windows.Forms.Form

    Private Sub frmTarifa_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            frmHelp.Close()
        Catch

        End Try

        ' Reset before the dialog, so if nothing sets it, the answer counts as no and the close is
        ' cancelled.
        Risposta = False
        If sessione_modificata Then
            frmSiNo.Label1.Text = "I dati sono stati modificati. Volete chiudere senza salvare ?"
            frmSiNo.ShowDialog()
            If Risposta Then
                Try
                    ' Each deletion has its own Try, so a missing main file does not skip removing
                    ' the backup.
                    Kill("autosave.tp6")
                Catch

                End Try
                Try
                    Kill("autosave.tp6.bak")
                Catch

                End Try
                Try
                    End
                Catch

                End Try
            Else
                ' Cancelling keeps the form open with its unsaved data.
                e.Cancel = True
            End If
        Else
            'qui devo gestire un'eventuale cancellazione del file di autosalvataggio
            Try
                Kill("autosave.tp6")
            Catch

            End Try
            Try
                Kill("autosave.tp6.bak")
            Catch

            End Try
            Try
                End
            Catch

            End Try
        End If

    End Sub


    Private Sub frmTarifa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try
            frmHelp.Close()
        Catch

        End Try

        ' KeyDown only sets the flag; KeyUp is what clears it.
        If e.Control Then CTRL_premuto = True

    End Sub

    Private Sub frmTarifa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Try
            frmHelp.Close()
        Catch

        End Try

        ' The flag follows the Ctrl modifier still held after the released key.
        CTRL_premuto = e.Control

    End Sub


End Class
