Module Module1

    ' gblnProductID is True once the saved product ID passes both checks, which lifts the
    ' 100-file limit. gblnAgree is set by frmProductID: True for OK, False for Cancel.
    Public gblnProductID As Boolean
    Public gblnAgree As Boolean

    ''' <summary>
    ''' The whole number in a value such as a text box's Text, 0 where it is empty or no number.
    ''' </summary>
    Public Function DBInt(ByVal value As Object) As Integer
        If IsNumeric(value) Then Return CInt(Int(CDbl(value)))
        Return 0
    End Function

    ''' <summary>
    ''' A product ID has the form "####-####-####-####", digits only.
    ''' </summary>
    Public Function CheckSN1(ByVal id As String) As Boolean
        Return id Like "####-####-####-####"
    End Function

    ''' <summary>
    ''' The last group of a product ID holds the check digits of the first twelve: each digit
    ''' weighted by its position, added to a seed, modulo 10000.
    ''' </summary>
    Public Function CheckSN2(ByVal id As String) As Boolean
        Dim i, intSum As Integer
        If Not CheckSN1(id) Then Return False
        id = Replace(id, "-", "")
        intSum = 4271
        For i = 1 To 12
            intSum = intSum + CInt(Mid(id, i, 1)) * (i + 6)
        Next
        Return Format(intSum Mod 10000, "0000") = Mid(id, 13)
    End Function

    ''' <summary>
    ''' Closes every open form, so the program ends. The forms are disposed rather than closed, since
    ''' frmMain's Closed handler would save the settings of a window that has not finished loading.
    ''' </summary>
    Public Sub UnloadAllForms()
        Dim i As Integer
        ' Runs from the end, since each disposed form leaves Application.OpenForms.
        For i = Application.OpenForms.Count - 1 To 0 Step -1
            Application.OpenForms(i).Dispose()
        Next
    End Sub

End Module
