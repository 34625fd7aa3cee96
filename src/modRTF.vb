''' <summary>
''' Writes an RTF document through fixed file number 23, shared by every procedure here. RTF_Open
''' must run first and leaves the outer brace group open; paragraphs, page breaks and four-cell rows
''' are appended in call order, and RTF_Close ends the group and the file. Two helpers count
''' carriage returns at a string's start or end.
''' </summary>
Module modRTF

    ''' <summary>
    ''' Replaces any existing file at f. The header declares font f1 and colour 1, which row text
    ''' uses, and a 11907 by 16840 twip page, 210 by 297 mm at 1440 twips per inch.
    ''' </summary>
    Public Sub RTF_Open(ByVal f As String)
        FileOpen(23, f, OpenMode.Output)
        PrintLine(23, "{\rtf1\ansi\ansicpg1252\deff0\nouicompat{\fonttbl{\f0\froman\fcharset0 Times New Roman;}{\f1\fswiss\fcharset0 Trebuchet MS;}}")
        PrintLine(23, "{\colortbl ;\red0\green0\blue0;}")
        PrintLine(23, "{\*\generator AGA v1.6}\viewkind4\uc1\trowd\trgaph10\trpaddl10\trpaddr10\trpaddfl3\trpaddfr3")
        PrintLine(23, "\paperw11907\paperh16840\margl1134\margr1134\margt1119\margb2268")
    End Sub

    Public Sub RTF_NewLine()
        PrintLine(23, "\pard\nowidctlpar\qr\par")
    End Sub

    Public Sub RTF_NewPage()
        PrintLine(23, "\pard \page\par")
    End Sub

    ''' <summary>
    ''' When tot is True only the third cell gets a top border, because clbrdrt precedes its cellx.
    ''' Every cell is closed even for blank text, so each row keeps four cells.
    ''' </summary>
    Public Sub RTF_DrawRow(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal bold As Boolean, ByVal nlf0 As Integer, ByVal nlf1 As Integer, ByVal tot As Boolean)
        Dim i As Integer

        PrintLine(23, "\trowd")
        Select Case tot
            Case True
                PrintLine(23, "\cellx7660\cellx8004\clbrdrt\brdrs\cellx9848\cellx10048")
            Case False
                PrintLine(23, "\cellx7660\cellx8004\cellx9848\cellx10048")
        End Select
        PrintLine(23, "\pard\intbl\nowidctlpar")
        ' nlf0 line feeds are written even when t1 is blank; nlf1 ones follow t1 only when it has
        ' text.
        If nlf0 > 0 Then
            For i = 1 To nlf0
                PrintLine(23, "\'0A")
            Next
        End If
        If Trim(t1) <> "" Then
            If bold = True Then
                PrintLine(23, "\cf1\f1\b\fs20 " & t1)
            Else
                PrintLine(23, "\cf1\f1\fs20 " & t1)
            End If
            If nlf1 > 0 Then
                For i = 1 To nlf1
                    PrintLine(23, "\'0A")
                Next
            End If
        End If
        PrintLine(23, "\cell ")
        PrintLine(23, "\qr ")
        If Trim(t2) <> "" Then
            PrintLine(23, "\cf1\f1")
            ' Only a t2 exactly equal to the euro sign becomes hex 80, its code in the declared
            ' code page 1252.
            If t2 = "€" Then
                PrintLine(23, "\fs20   \'80")
            Else
                PrintLine(23, "\fs20 " & t2)
            End If
        End If
        PrintLine(23, "\cell")
        If Trim(t3) <> "" Then
            PrintLine(23, "\cf1\f1\fs20 " & t3)
        End If
        PrintLine(23, "\cell")
        If Trim(t4) <> "" Then
            PrintLine(23, "\cf1\f1\fs20 " & t4)
        End If
        PrintLine(23, "\cell")
        ' b0 stops a bold first cell from carrying into later rows.
        PrintLine(23, "\b0\row")
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure : Check_LF0
    ' DateTime  : 29/01/2015 12:20
    ' Purpose   : conteggia il carattere a capo iniziale
    '---------------------------------------------------------------------------------------
    Public Function Check_LF0(ByVal t As String) As Integer
        Dim i As Integer
        Dim flg As Boolean = False
        Dim ris As Integer

        ' Counts CR characters before the first character above code 32; spaces, tabs and LF are
        ' skipped uncounted. vbCrLf & vbCrLf & "A" gives 2; an empty string gives 0.
        i = 1
        ris = 0
        Do While flg = False And i <= Len(t)
            If Asc(Mid(t, i, 1)) > 32 Then   ' 0D = a capo - carattere invisibile
                flg = True
            Else
                If Asc(Mid(t, i, 1)) = 13 Then
                    ris = ris + 1
                End If
            End If
            i = i + 1
        Loop
        Return ris
    End Function

    '---------------------------------------------------------------------------------------
    ' Procedure : Check_LF1
    ' DateTime  : 29/01/2015 12:20
    ' Purpose   : conteggia il carattere a capo finale
    '---------------------------------------------------------------------------------------
    Public Function Check_LF1(ByVal t As String) As Integer
        Dim i As Integer
        Dim flg As Boolean = False
        Dim ris As Integer

        ' Same scan from the end: "A" & vbCr & " " & vbCr gives 2.
        i = Len(t)
        ris = 0
        Do While flg = False And i >= 1
            If Asc(Mid(t, i, 1)) > 32 Then   ' 0D = a capo - carattere invisibile
                flg = True
            Else
                If Asc(Mid(t, i, 1)) = 13 Then
                    ris = ris + 1
                End If
            End If
            i = i - 1
        Loop
        Return ris
    End Function

    Public Sub RTF_Close()
        ' Closes the group opened by the header; FileClose frees number 23 for the next RTF_Open.
        PrintLine(23, "}")
        PrintLine(23, " ")
        FileClose(23)
    End Sub

End Module
