' Turns numeric address and version fields into display text.
Imports System.IO.Ports


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Support routines ==============

    Private Function fix_address(ByVal address As Integer) As String
        Dim temp_string As String

        ' With extended addressing on, one-digit hex gets a leading zero, so 5 gives "05".
        If extended_address_enabled = True Then
            temp_string = Hex(address)
            If Len(temp_string) = 1 Then
                temp_string = "0" + temp_string
            End If
        Else
            temp_string = Hex(address)
        End If

        fix_address = temp_string
    End Function

    Private Sub fix_version_number()
        ' Str adds a leading space to non-negative numbers, which Mid from position 2 drops, so 1,
        ' 2 and 10 yield "1.2.10".
        version_number = Mid(Str(Val(version_number1)), 2, Len(Str(Val(version_number1)))) + "." + Mid(Str(Val(version_number2)), 2, Len(Str(Val(version_number2)))) + "." + Mid(Str(Val(version_number3)), 2, Len(Str(Val(version_number3))))
    End Sub

End Class
