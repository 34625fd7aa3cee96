Option Strict Off
Option Explicit On

Imports C1.C1Pdf
Imports Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Imports System.Resources
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Partial Module modCOMPENSI

    Public Sub Crea_Tab_fasi(ByVal lavoro As clsLavoro)

    End Sub


    ''' <summary>
    ''' Decides between licensed and demo mode from a KEY.TF6 file in the executable's folder. It
    ''' fills nome and IVA from bytes at fixed positions in that file, checks a header and a marker
    ''' byte, and compares a byte with the application's minor version. Any failed step sets demo,
    ''' which replaces both strings with fixed demo text. It shows a dialog for each failure, and
    ''' the results are written to settings on every call.
    ''' </summary>
    Public Sub Leggi_protezione()
        Dim serial As String
        Dim SR() As Byte
        Dim nome_key As String
        Dim trova_key As Boolean = False
        demo = True
        nome = ""
        IVA = ""

        ' DirectoryPath can end in a backslash, for example at a drive root. "C:\" gives
        ' "C:\KEY.TF6" and "C:\App" gives "C:\App\KEY.TF6", so the separator is never doubled.
        If Right(My.Application.Info.DirectoryPath, 1) = "\" Then
            nome_key = My.Application.Info.DirectoryPath & "KEY.TF6"
        Else
            nome_key = My.Application.Info.DirectoryPath & "\KEY.TF6"
        End If

        ' Dir returns an empty string when no file matches the path, so an empty result means the
        ' key file is absent.
        If Dir(nome_key) <> "" Then
            ' The whole file is loaded. The lookups below index positions up to 4996, so the file
            ' must hold at least 4997 bytes.
            SR = System.IO.File.ReadAllBytes(nome_key)
            demo = False
        Else
            trova_key = False
            demo = True
        End If

        If demo = False Then
            ' Each character comes from a fixed position in the file, converted with Chr. Seventy
            ' positions build nome, and any padding is removed by the Trim further down.
            nome = Chr(SR(3526))
            nome = nome & Chr(SR(2666))
            nome = nome & Chr(SR(2896))
            nome = nome & Chr(SR(1446))
            nome = nome & Chr(SR(1508))
            nome = nome & Chr(SR(3872))

            nome = nome & Chr(SR(69))
            nome = nome & Chr(SR(3802))
            nome = nome & Chr(SR(4071))
            nome = nome & Chr(SR(3544))
            nome = nome & Chr(SR(225))
            nome = nome & Chr(SR(2069))

            nome = nome & Chr(SR(4312))
            nome = nome & Chr(SR(3951))
            nome = nome & Chr(SR(1866))
            nome = nome & Chr(SR(4808))
            nome = nome & Chr(SR(4356))
            nome = nome & Chr(SR(280))

            nome = nome & Chr(SR(4746))
            nome = nome & Chr(SR(1819))
            nome = nome & Chr(SR(2623))
            nome = nome & Chr(SR(3834))
            nome = nome & Chr(SR(266))
            nome = nome & Chr(SR(2961))

            nome = nome & Chr(SR(2342))
            nome = nome & Chr(SR(1489))
            nome = nome & Chr(SR(3112))
            nome = nome & Chr(SR(3238))
            nome = nome & Chr(SR(1317))
            nome = nome & Chr(SR(1395))

            nome = nome & Chr(SR(4148))
            nome = nome & Chr(SR(4122))
            nome = nome & Chr(SR(2944))
            nome = nome & Chr(SR(4929))
            nome = nome & Chr(SR(4553))
            nome = nome & Chr(SR(1133))

            nome = nome & Chr(SR(3474))
            nome = nome & Chr(SR(4899))
            nome = nome & Chr(SR(1219))
            nome = nome & Chr(SR(2668))
            nome = nome & Chr(SR(530))
            nome = nome & Chr(SR(4996))

            nome = nome & Chr(SR(3379))
            nome = nome & Chr(SR(77))
            nome = nome & Chr(SR(2874))
            nome = nome & Chr(SR(499))
            nome = nome & Chr(SR(514))
            nome = nome & Chr(SR(3993))

            nome = nome & Chr(SR(1421))
            nome = nome & Chr(SR(227))
            nome = nome & Chr(SR(1477))
            nome = nome & Chr(SR(1909))
            nome = nome & Chr(SR(1503))
            nome = nome & Chr(SR(4741))

            nome = nome & Chr(SR(4898))
            nome = nome & Chr(SR(2005))
            nome = nome & Chr(SR(1390))
            nome = nome & Chr(SR(801))
            nome = nome & Chr(SR(813))
            nome = nome & Chr(SR(3231))

            nome = nome & Chr(SR(4559))
            nome = nome & Chr(SR(1649))
            nome = nome & Chr(SR(2999))
            nome = nome & Chr(SR(249))
            nome = nome & Chr(SR(798))
            nome = nome & Chr(SR(3849))

            nome = nome & Chr(SR(2169))
            nome = nome & Chr(SR(1329))
            nome = nome & Chr(SR(3498))
            nome = nome & Chr(SR(1997))

            ' Sixty positions build IVA in the same way. This text is trimmed later as well.
            IVA = Chr(SR(2049))
            IVA = IVA & Chr(SR(2062))
            IVA = IVA & Chr(SR(3562))
            IVA = IVA & Chr(SR(1630))
            IVA = IVA & Chr(SR(3164))
            IVA = IVA & Chr(SR(1036))

            IVA = IVA & Chr(SR(929))
            IVA = IVA & Chr(SR(2915))
            IVA = IVA & Chr(SR(402))
            IVA = IVA & Chr(SR(2288))
            IVA = IVA & Chr(SR(4527))
            IVA = IVA & Chr(SR(1305))

            IVA = IVA & Chr(SR(3925))
            IVA = IVA & Chr(SR(1893))
            IVA = IVA & Chr(SR(1447))
            IVA = IVA & Chr(SR(4595))
            IVA = IVA & Chr(SR(3157))
            IVA = IVA & Chr(SR(3137))

            IVA = IVA & Chr(SR(2141))
            IVA = IVA & Chr(SR(488))
            IVA = IVA & Chr(SR(2804))
            IVA = IVA & Chr(SR(3471))
            IVA = IVA & Chr(SR(4567))
            IVA = IVA & Chr(SR(4173))

            IVA = IVA & Chr(SR(112))
            IVA = IVA & Chr(SR(2715))
            IVA = IVA & Chr(SR(4579))
            IVA = IVA & Chr(SR(2150))
            IVA = IVA & Chr(SR(3388))
            IVA = IVA & Chr(SR(2511))

            IVA = IVA & Chr(SR(2567))
            IVA = IVA & Chr(SR(2313))
            IVA = IVA & Chr(SR(1766))
            IVA = IVA & Chr(SR(2023))
            IVA = IVA & Chr(SR(1347))
            IVA = IVA & Chr(SR(276))

            IVA = IVA & Chr(SR(1218))
            IVA = IVA & Chr(SR(4894))
            IVA = IVA & Chr(SR(303))
            IVA = IVA & Chr(SR(1950))
            IVA = IVA & Chr(SR(1823))
            IVA = IVA & Chr(SR(2448))

            IVA = IVA & Chr(SR(777))
            IVA = IVA & Chr(SR(2371))
            IVA = IVA & Chr(SR(1285))
            IVA = IVA & Chr(SR(3142))
            IVA = IVA & Chr(SR(2709))
            IVA = IVA & Chr(SR(780))

            IVA = IVA & Chr(SR(4691))
            IVA = IVA & Chr(SR(3271))
            IVA = IVA & Chr(SR(2529))
            IVA = IVA & Chr(SR(1951))
            IVA = IVA & Chr(SR(535))
            IVA = IVA & Chr(SR(3918))

            IVA = IVA & Chr(SR(2297))
            IVA = IVA & Chr(SR(3767))
            IVA = IVA & Chr(SR(2979))
            IVA = IVA & Chr(SR(4162))
            IVA = IVA & Chr(SR(92))
            IVA = IVA & Chr(SR(1050))

            ' The first four bytes, read as characters, form a header. Both the header and byte
            ' 2322 must match fixed values, or the file is rejected.
            serial = Chr(SR(0)) + Chr(SR(1)) + Chr(SR(2)) + Chr(SR(3))
            If (serial = "5151" And SR(2322) = 77) Then
                ' Val is applied to the Byte itself, so soglia gets the byte's numeric value and
                ' not the character it encodes.
                soglia = Val(SR(1995))
                Dim er As Integer = My.Application.Info.Version.Minor
                ' Only the first digit of the minor version is compared. Minor 12 and minor 1 both
                ' give 1, so if byte 1995 holds 0 the check fails and demo mode is forced.
                If CInt(Left(er.ToString(), 1)) > Val(SR(1995)) Then
                    frmMsg.Label1.Text = "E' necessario aggiornare la vostra licenza d'uso."
                    frmMsg.ShowDialog()
                    demo = True
                End If
                ' Byte 12 is read as a character, and only "1" selects sub-version 1. Every other
                ' value, including a missing one, leaves 0.
                Dim sottover As String = Chr(SR(12))
                sotto_versione = 0
                Select Case sottover
                    Case "1"
                        sotto_versione = 1
                    Case Else
                        sotto_versione = 0
                End Select
            Else
                ' This path runs when the header or marker byte does not match. It resets the
                ' sub-version so that no earlier value survives.
                frmMsg.Label1.Text = "L'abilitazione non è stata riconosciuta."
                frmMsg.ShowDialog()
                sotto_versione = 0
                demo = True
            End If
        End If
        ' Whatever set demo (no file, a bad header or an old licence), the file-derived strings
        ' are overwritten here.
        If demo = True Then
            nome = "Programma BELLANIX"
            IVA = "Versione dimostrativa"
        End If

        nome = Trim(nome)
        IVA = Trim(IVA)
        ' This dialog follows any earlier failure message, so a rejected or outdated key shows two
        ' dialogs in a row.
        If demo = True Then
            frmMsg.Label1.Text = "Il programma funzionerà in modalità DEMO"
            frmMsg.ShowDialog()
        End If

        ' SaveSetting stores values in the current user's Visual Basic program-settings area of
        ' the registry. All three values are rewritten on every call, including the demo text.
        SaveSetting("BELLANIX", "Setup", "Version", My.Application.Info.Version.ToString)
        SaveSetting("BELLANIX", "Setup", "Name", nome)
        SaveSetting("BELLANIX", "Setup", "VAT", IVA)

    End Sub
    ''' <summary>
    ''' Maps OS version numbers to a readable name. Platform 1 and 2 match the Win32Windows and
    ''' Win32NT values of System.PlatformID. Any combination not listed, such as NT 6.3 or 10.0,
    ''' returns "Undefined".
    ''' </summary>
    Public Function WindowsVersion(ByVal Platform As Integer, _
   ByVal Major As Integer, ByVal Minor As Integer, ByVal build As Integer) As String
        Dim Name As String = "Undefined"
        Select Case Platform
            Case 1
                Select Case Major
                    Case 0
                        Name = "Windows 3.0"
                    Case 1
                        Name = "Windows 3.1"
                    Case 4
                        Select Case Minor
                            Case 0
                                Name = "Windows 95"
                            Case 10
                                Name = "Windows 98"
                            Case 90
                                Name = "Windows Me"
                        End Select
                End Select
            Case 2
                Select Case Major
                    Case 3
                        Select Case Minor
                            Case 10
                                Name = "Windows NT 3.1"
                            ' Both minor 50 and minor 51 are reported as NT 3.5.
                            Case 50, 51
                                Name = "Windows NT 3.5"
                        End Select
                    Case 4
                        Select Case Minor
                            Case 0
                                Name = "Windows NT 4.0"
                        End Select
                    Case 5
                        Select Case Minor
                            Case 0
                                Name = "Windows 2000"
                            Case 1
                                Name = "Windows XP"
                            Case 2
                                Name = "Windows Server 2003"
                        End Select
                    Case 6
                        Select Case Minor
                            Case 0
                                Name = "Windows Vista"
                            Case 1
                                Name = "Windows 7"
                            Case 2
                                ' Windows 8 and 8.1 share version 6.2 here, so the build number
                                ' separates them. Build 9200 gives Windows 8 and build 9600 gives
                                ' Windows 8.1.
                                If build <= 9200 Then
                                    Name = "Windows 8"
                                Else : Name = "Windows 8.1"
                                End If

                        End Select
                End Select
        End Select
        Return Name
    End Function
    ''' <summary>
    ''' Returns the system double-click interval by finding the DoubleClickTime property of
    ''' SystemInformation through reflection, rather than by naming it directly.
    ''' </summary>
    Public Function Getdoubleclicktime() As Long
        Dim doubleclicktime As Long
        Dim t As Type = GetType(System.Windows.Forms.SystemInformation)

        Dim fi As System.Reflection.PropertyInfo() = t.GetProperties

        ' Fallback value, kept only if no property with that name is found.
        doubleclicktime = 100

        Dim i As Integer

        ' Every public property is scanned, and a match overwrites the fallback.
        For i = 0 To fi.Length - 1
            If fi(i).Name = "DoubleClickTime" Then
                ' The property is static, so GetValue takes Nothing for both the instance and the
                ' index. The value passes through ToString and is converted back to Long by late
                ' conversion under Option Strict Off; for example 500 becomes "500" and then 500.
                doubleclicktime = fi(i).GetValue(Nothing, Nothing).ToString
            End If
        Next

        Return doubleclicktime

    End Function
End Module
