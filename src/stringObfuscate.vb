''' <summary>
''' Reorders a string's characters by position and puts them back. US undoes OS for any length, and
''' an empty input gives an empty result.
''' </summary>
Public Class stringObfuscate
    Function OS(sInput As String) As String
        OS = ObfuscateString(sInput)
    End Function
    Function US(sInput As String) As String
        US = UnObfuscateString(sInput)
    End Function
    Function ObfuscateString(sInput As String) As String
        Dim sOutput As String, iTotalLen As Integer, Pt As Integer
        sOutput = ""
        iTotalLen = sInput.Length
        ' Takes every second character backwards from the last, then the rest backwards from the
        ' one before it: "abcde" gives "eca" + "db" = "ecadb".
        For Pt = iTotalLen To 1 Step -2    'Get the Odd Positions First
            sOutput = sOutput & Mid(sInput, Pt, 1)
        Next Pt

        For Pt = iTotalLen - 1 To 1 Step -2    'Get the Even Positions Last
            sOutput = sOutput & Mid(sInput, Pt, 1)
        Next Pt
        Return sOutput
    End Function
    Function UnObfuscateString(sInput As String) As String
        Dim sOutput As String, sOut1 As String, sOut2 As String, iTotalLen As Integer, iMid As Integer, iRemain As Integer, Pt As Integer
        sOutput = ""
        sOut1 = ""
        sOut2 = ""
        iTotalLen = sInput.Length
        iRemain = iTotalLen Mod 2
        iMid = iTotalLen \ 2    ' \ separator means result is a round integer value
        ' Walks the first part backwards and pairs each character with the one iMid places later.
        ' For odd lengths the pair at Pt 1 is skipped, so "ecadb" gives back "abcde".
        For Pt = iMid + iRemain To 1 Step -1
            If iRemain = 0 Then sOutput = sOutput & Mid(sInput, Pt + iMid, 1)
            sOutput = sOutput & Mid(sInput, Pt, 1)
            If iRemain = 1 And Pt <> 1 Then sOutput = sOutput & Mid(sInput, Pt + iMid, 1)
        Next Pt

        Return sOutput
    End Function
End Class
