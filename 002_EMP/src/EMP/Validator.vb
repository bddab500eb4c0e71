Imports System.Text.RegularExpressions

Namespace EMP
Public Class Validator

    'Checks weather or not the name is valid ("-,.' and spaces are allowed)
    Public Shared Function blnIsValidName(ByVal strName As String) As Boolean
        Dim r As Regex

        'Valid names only allow letters, ', hyphens, periods and spaces
        r = New Regex("^[a-zA-Z-'\.\s]{2,250}$")

        ' A Nothing argument makes IsMatch throw ArgumentNullException.
        blnIsValidName = r.IsMatch(strName)
    End Function

    Public Shared Function IsValidEmailAddress(ByVal strEmail As String) As Boolean

        Dim strExpression As String
        Dim r As Regex

        strExpression = "^\s*\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*\s*$"

        r = New Regex(strExpression)

        IsValidEmailAddress = r.IsMatch(strEmail)
    End Function

    'Checks to see that the length of a string does not exceed limits
    Public Shared Function blnIsValidLength(ByVal strText As String, ByVal intLength As Integer) As Boolean
        ' Len returns 0 for Nothing, so Nothing passes any limit of zero or more.
        blnIsValidLength = IIf(Len(strText) > intLength, False, True)
    End Function

    'Checks that the string contains only alphanumeric characters
    Public Shared Function blnIsAlphaNumberic(ByVal strMatch As String) As Boolean
        Dim regex As Regex

        'Characters only allow letters and numbers
        regex = New Regex("^[A-Za-z0-9]+$")

        'Only return true if the match occurred
        blnIsAlphaNumberic = regex.IsMatch(strMatch)
    End Function

    'Checks that string is an integer
    Public Shared Function blnIsInteger(ByVal strNumber As String) As Boolean
        Try
            ' Surrounding whitespace and a leading sign are accepted. Values outside the Int32
            ' range fail through the exception.
            Integer.Parse(strNumber)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    'Checks that the string is an integer within the given range of ints
    Public Shared Function blnIsValidRange(ByVal strNumber As String, ByVal intMin As Integer, ByVal intMax As Integer) As Boolean
        Dim intValue As Integer

        Try
            intValue = Integer.Parse(strNumber)
        Catch ex As Exception
            Return False
        End Try

        ' Both bounds are inclusive. With 1 to 10, "10" passes and "11" fails.
        If intValue < intMin Then
            Return False
        ElseIf intValue > intMax Then
            Return False
        Else
            Return True
        End If
    End Function

    'Checks whether the string matches a date format
    Public Shared Function blnIsDate(ByVal strDate As String) As Boolean
        Dim thisDate As Date

        Try
            ' Parsing follows the current culture, so whether a day/month string passes depends on
            ' the machine's locale.
            thisDate = Date.Parse(strDate)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    'Checks to make sure the time is valid
    Public Shared Function blnIsValidTime(ByVal strTime As String) As Boolean
        Dim r As Regex

        'Valid times only allow upto 2 digets for the hour, a colon, 2 digets for the min, optional seconds, a space then AM or PM
        r = New Regex("^((([1-9])|(1[0-2]))\:([0-5][0-9])((\s)|(\:([0-5][0-9])\s))([AaPp][Mm]))$")

        blnIsValidTime = r.IsMatch(strTime)
    End Function

    'Checks whether a string is empty or not ("")
    Public Shared Function blnIsEmpty(ByVal strString As String) As Boolean
        ' VB compares Nothing equal to "", so Nothing counts as empty.
        Return IIf(strString = "", True, False)
    End Function

    Public Shared Function blnIsValidZIPCode(ByVal strZIP As String) As Boolean
        Dim r As Regex

        'Only accepts 9digit or 5digit or with - zip codes
        r = New Regex("^(\d{5}-\d{4}|\d{5}|\d{9})$")

        blnIsValidZIPCode = r.IsMatch(strZIP)
    End Function

    Public Shared Function blnIsValidUSPhoneNumber(ByVal strPhone As String) As Boolean
        Dim r As Regex

        'Made to check phone numbers
        r = New Regex("^[01]?[- .]?(\([2-9]\d{2}\)|[2-9]\d{2})[- .]?\d{3}[- .]?\d{4}$")

        blnIsValidUSPhoneNumber = r.IsMatch(strPhone)
    End Function

    Public Shared Function blnIsValidURL(ByVal strURL As String) As Boolean
        Dim r As Regex

        ' Only the http, https, ftp and ftps schemes match. The host must start and end with a
        ' letter or digit.
        r = New Regex("^^(ht|f)tp(s?)\:\/\/[0-9a-zA-Z]([-.\w]*[0-9a-zA-Z])*(:(0-9)*)*(\/?)([a-zA-Z0-9\-\.\?\,\'\/\\\+&%\$#_=]*)?$")

        blnIsValidURL = r.IsMatch(strURL)
    End Function

End Class
End Namespace
