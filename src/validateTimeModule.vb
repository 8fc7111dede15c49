Option Strict On
Option Explicit On 
Module validateTimeModule

    ''' <summary>
    ''' Accepts 0 through 24. Empty, non-numeric or out-of-Short-range text makes CShort throw,
    ''' which lands in the Catch and returns False.
    ''' </summary>
    Function validateHour(ByVal hour As String) As Boolean
        'Incoming values should be valid. If not then return a false.

        Try
            ' Cast to short to see if below min or above max
            Dim shtHour As Short
            shtHour = CShort(hour)

            'Check if the hour is within range
            If (shtHour >= 0 And shtHour < 25) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            'Not legal so return false
            validateHour = False
        End Try
    End Function

    ''' <summary>
    ''' Accepts 0 through 60; text CShort cannot convert returns False.
    ''' </summary>
    Function validateMinute(ByVal minute As String) As Boolean
        'Incoming values should be valid. If not then return a false.

        Try
            ' Cast to short to see if below min or above max
            Dim shtMinute As Short
            shtMinute = CShort(minute)

            'Check if the minute is within range
            If (shtMinute >= 0 And shtMinute < 61) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            'Not legal so return false
            validateMinute = False
        End Try
    End Function

    ''' <summary>
    ''' Accepts 0 through 60. Also used for the on-top threshold field.
    ''' </summary>
    Function validateSecond(ByVal second As String) As Boolean
        'Incoming values should be valid. If not then return a false.

        Try
            ' Cast to short to see if below min or above max
            Dim shtSecond As Short
            shtSecond = CShort(second)

            'Check if the second is within range
            If (shtSecond >= 0 And shtSecond < 61) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            'Not legal so return false
            validateSecond = False
        End Try
    End Function
End Module
