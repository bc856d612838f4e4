''' <summary>
''' Runs a network check when the form is first shown and each time Reload is clicked, writing lines
''' to ListDiag. First it writes the software version and the system time. Then it probes the router
''' and groups of fixed local addresses one after another on the UI thread. PingSeb sends every
''' probe and returns whatever Form1.CheckPort reports for port 80 at that address. A probe that
''' throws is caught and counts as not visible, while DiagProgress steps up to 24 and both buttons
''' stay disabled until the run ends.
''' </summary>
Public Class Diagnostic

    Private Sub Quitter_Click() Handles Quitter.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handling Shown as well as Click starts a run when the window opens. Disabling both buttons
    ''' first stops a second click from starting a run, or closing the form, while DoEvents pumps
    ''' messages.
    ''' </summary>
    Private Sub Reload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reload.Click, MyBase.Shown
        Reload.Enabled = False
        Quitter.Enabled = False
        DiagProgress.Value = 0
        ListDiag.Items.Clear()
        Reload.Text = "Diagnostic en cours..."
        ' Lets the cleared list and the new button text appear before the probes block the UI
        ' thread.
        Application.DoEvents()

        ListDiag.Items.Add("Version Soft: " & My.Application.Info.Version.ToString)
        DiagProgress.Value = 1

        ' TimeSpan text is hh:mm:ss, followed by fractional seconds when there are any, so the
        ' first 8 characters keep hh:mm:ss. For example, 09:05:07.1234567 becomes 09:05:07.
        ListDiag.Items.Add("Heure Système: " & Now.TimeOfDay.ToString.Substring(0, 8))
        ListDiag.Items.Add("----------------------------------------")
        ListDiag.Items.Add("")

        DiagProgress.Value = 2

        Dim connex As String

        connex = "NON"

        ' If the probe throws, connex stays NON, the same result as a probe that does not answer.
        Try
            If PingSeb("google.fr") Then
                connex = "OUI"
            End If
        Catch ex As Exception
        End Try

        ListDiag.Items.Add("Connection Internet visible: " & connex)
        DiagProgress.Value = 3

        ' Reset before the router checks. Both router addresses are always tried, and either one
        ' answering gives OUI.
        connex = "NON"

        Try
            If PingSeb("192.168.1.1") Then
                connex = "OUI"
            End If
        Catch ex As Exception
        End Try
        Try
            If PingSeb("192.168.0.1") Then
                connex = "OUI"
            End If
        Catch ex As Exception
        End Try

        ListDiag.Items.Add("Routeur visible: " & connex)
        ListDiag.Items.Add("")
        DiagProgress.Value = 4

        ' WIFI BORNES AP EXT
        Dim ListWifiEXTAP As String = "Bornes Wifi AP EXT Visibles: "
        Try
            If PingSeb("192.168.1.116") Then
                ' Only the first address is added without a comma. If it does not answer, the text
                ' later reads ": ,117…", which the final Replace repairs.
                ListWifiEXTAP = ListWifiEXTAP + "116"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 5
        Try
            If PingSeb("192.168.1.117") Then
                ListWifiEXTAP = ListWifiEXTAP + ",117"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 6
        Try
            If PingSeb("192.168.1.118") Then
                ListWifiEXTAP = ListWifiEXTAP + ",118"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 7
        Try
            If PingSeb("192.168.1.119") Then
                ListWifiEXTAP = ListWifiEXTAP + ",119"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 8
        Try
            If PingSeb("192.168.1.120") Then
                ListWifiEXTAP = ListWifiEXTAP + ",120"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 9
        ' The text still equals the bare prefix only when no address answered, so Aucune is
        ' printed.
        If ListWifiEXTAP = "Bornes Wifi AP EXT Visibles: " Then
            ListDiag.Items.Add(ListWifiEXTAP + "Aucune")
        Else
            ' Example: if 116 fails but 117 and 119 answer, the text ends ": ,117,119" and is
            ' printed as ": 117,119.".
            ListDiag.Items.Add(ListWifiEXTAP.Replace(": ,", ": ") + ".")
        End If

        ' WIFI BORNES CL EXT
        Dim ListWifiEXTCL As String = "Bornes Wifi CL EXT Visibles: "
        ' Uses the same comma and Replace scheme for addresses 151 to 154, with progress going
        ' from 10 to 13.
        Try
            If PingSeb("192.168.1.151") Then
                ListWifiEXTCL = ListWifiEXTCL + "151"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 10
        Try
            If PingSeb("192.168.1.152") Then
                ListWifiEXTCL = ListWifiEXTCL + ",152"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 11
        Try
            If PingSeb("192.168.1.153") Then
                ListWifiEXTCL = ListWifiEXTCL + ",153"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 12
        Try
            If PingSeb("192.168.1.154") Then
                ListWifiEXTCL = ListWifiEXTCL + ",154"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 13
        If ListWifiEXTCL = "Bornes Wifi CL EXT Visibles: " Then
            ListDiag.Items.Add(ListWifiEXTCL + "Aucune")
        Else
            ListDiag.Items.Add(ListWifiEXTCL.Replace(": ,", ": ") + ".")
        End If

        ListDiag.Items.Add("")
        ' WIFI BORNES AP INT
        Dim ListWifiINTAP As String = "Bornes Wifi AP INT Visibles: "


        ' Uses the same scheme for the ten addresses 161 to 170, with progress going from 14 to
        ' 23.
        Try
            If PingSeb("192.168.1.161") Then
                ListWifiINTAP = ListWifiINTAP + "161"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 14
        Try
            If PingSeb("192.168.1.162") Then
                ListWifiINTAP = ListWifiINTAP + ",162"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 15
        Try
            If PingSeb("192.168.1.163") Then
                ListWifiINTAP = ListWifiINTAP + ",163"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 16
        Try
            If PingSeb("192.168.1.164") Then
                ListWifiINTAP = ListWifiINTAP + ",164"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 17
        Try
            If PingSeb("192.168.1.165") Then
                ListWifiINTAP = ListWifiINTAP + ",165"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 18
        Try
            If PingSeb("192.168.1.166") Then
                ListWifiINTAP = ListWifiINTAP + ",166"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 19
        Try
            If PingSeb("192.168.1.167") Then
                ListWifiINTAP = ListWifiINTAP + ",167"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 20
        Try
            If PingSeb("192.168.1.168") Then
                ListWifiINTAP = ListWifiINTAP + ",168"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 21
        Try
            If PingSeb("192.168.1.169") Then
                ListWifiINTAP = ListWifiINTAP + ",169"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 22
        Try
            If PingSeb("192.168.1.170") Then
                ListWifiINTAP = ListWifiINTAP + ",170"
            End If
        Catch ex As Exception
        End Try
        DiagProgress.Value = 23
        If ListWifiINTAP = "Bornes Wifi AP INT Visibles: " Then
            ListDiag.Items.Add(ListWifiINTAP + "Aucune")
        Else

            ListDiag.Items.Add(ListWifiINTAP.Replace(": ,", ": ") + ".")
        End If

        DiagProgress.Value = 24
        ' The buttons are enabled again only here, so a new run or a close is possible only after
        ' every probe has returned.
        Reload.Text = "Recommencer"
        Reload.Enabled = True
        Quitter.Enabled = True
    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is an Object, which each If converts to Boolean.
    ''' </summary>
    Function PingSeb(adresse As String)
        Return Form1.CheckPort(adresse, 80)
    End Function
End Class
