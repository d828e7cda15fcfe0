Public Module Functions
    ''' <summary>
    ''' Day indexes the 0 to 6 character of a seven-digit code from ConvertToReg; CBool turns "1"
    ''' into True and "0" into False. An unlisted What returns False.
    ''' </summary>
    Public Function FromRegForm(ByVal What As String, ByVal Register As String, ByVal Day As Integer) As Boolean 'If selecting list into the register
        Select Case What
            Case "MustWork"
                Return CBool(Register.Substring(Day, 1))
            Case "PreferWork"
                Return CBool(Register.Substring(Day, 1))
            Case "MustOff"
                Return CBool(Register.Substring(Day, 1))
            Case "PreferOff"
                Return CBool(Register.Substring(Day, 1))
        End Select

    End Function
    ''' <summary>
    ''' One character per checklist item 0 to 6, "1" if checked, else "0": items 0 and 2 checked
    ''' gives "1010000". An unlisted What gives "0000000". Each list needs at least seven items.
    ''' </summary>
    Public Function ConvertToReg(ByVal What As String) As String
        Dim strJoin As String = "" 'To combine
        For i As Integer = 0 To 6
            Dim strValue As Char = "0"
            Select Case What
                Case "MustWork"
                    If F2emp.chklstMustWork.GetItemChecked(i) = True Then
                        strValue = "1"
                    End If

                Case "PreferWork"
                    If F2emp.chklstPreferWork.GetItemChecked(i) = True Then
                        strValue = "1"
                    End If

                Case "MustOff"
                    If F2emp.ChkLstMustOff.GetItemChecked(i) = True Then
                        strValue = "1"
                    End If

                Case "PreferOff"
                    If F2emp.chklstPreferOff.GetItemChecked(i) = True Then
                        strValue = "1"
                    End If
            End Select
            strJoin = strJoin + strValue
        Next
        Return strJoin
    End Function
    'If the register is compromised then change it
    Public Function CheckLists() As Boolean
        ' Returns True only when all seven days are contradictory or blank.
        Dim blListOne() As Boolean
        ReDim blListOne(0 To 3) 'To store the checklist values of a certain day
        Dim blMixedMust As Boolean 'If one of the days is mixed must then it sets it True, and needs to change, if both or none do it blocks
        Dim blBlankMust As Boolean 'Checks if there is contradiction, default True
        Dim blTemplist(0 To 6) As Boolean 'To store all the days, if TRUE then the array plus Conv(blmixedmust ro blblankmust) = true probably unnecessary
        Dim blFinal As Boolean
        'Check mustwork
        For i As Integer = 0 To 6
            blListOne(0) = F2emp.chklstMustWork.GetItemChecked(i)
            'Check preferwork
            blListOne(1) = F2emp.chklstPreferWork.GetItemChecked(i)
            'Check mustnotwork
            blListOne(2) = F2emp.ChkLstMustOff.GetItemChecked(i)
            'Check preferednotwork
            blListOne(3) = F2emp.chklstPreferOff.GetItemChecked(i)
            ' Reset for each day so the previous day's result cannot carry over.
            blMixedMust = False 'Default to False
            If blListOne(0) Xor blListOne(1) Then 'If one (not both) Mustwork OR preferwork are selected
                If blListOne(2) Xor blListOne(3) Then 'If one (not both) MustNOTwork or preferednotwork is checked
                    blMixedMust = True 'Then, regardless of the preferednotwork, or mustnotwork being checked, if one (not both) of them is missing it is mixed must
                End If
            ElseIf blListOne(0) And blListOne(1) And (blListOne(2) Xor blListOne(3)) Then 'If Both mustwork and preferwork are checked, and MustOFF also OR PreferOff (but NOT both)
                blMixedMust = True
            End If
            'Checks if neither are selected
            blBlankMust = Not (blListOne(0) Or blListOne(1) Or blListOne(2) Or blListOne(3))
            'For the individual day, True or false
            blTemplist(i) = blMixedMust Or blBlankMust
        Next
        ' A single day that is neither contradictory nor blank makes the result False.
        blFinal = blTemplist(0) And blTemplist(1) And blTemplist(2) And blTemplist(3) And blTemplist(4) And blTemplist(5) And blTemplist(6)
        Return blFinal
        'True BAD
    End Function


End Module
