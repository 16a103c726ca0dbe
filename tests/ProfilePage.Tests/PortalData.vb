Imports Npgsql

''' <summary>The portal database that the page reads (as Web.config names it): each test makes its own user and reads results back.</summary>
Public Module PortalData

    Private Const Connection As String = "Host=127.0.0.1;Port=5432;Database=userprofile;Username=userprofile;Password=userprofile"

    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using db As New NpgsqlConnection(Connection)
            db.Open()
            Using command As New NpgsqlCommand(sql, db)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>A new portal user of hospital HO1 with a unique code, mobile and email; returns its code.</summary>
    Public Function NewUser(Optional verified As String = "N") As String
        Dim code As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Scalar("INSERT INTO portal_user (pun_code, puc_ptno, puc_displayname, puc_familyname, puc_mobile, puc_email, puc_civilcardno, " &
               "puc_docode, pud_regdate, puc_regmode, pun_balance, puc_mobilenoverified) " &
               "VALUES (@p0, 'P' || @p0, 'Test', 'User', '05' || @p0, @p0 || '@example.com', '784-2000-1111111-1', 'D02', '2021-03-04', 'P', 75.5, @p1)",
               code, verified)
        Return code
    End Function

    ''' <summary>A new hospital, coded after HO1, with its portal settings (payment, insurance, OTP: Y or N) and SMS URL; returns its code.</summary>
    Public Function NewHospital(payment As String, insurance As String, otp As String, smsUrl As String) As String
        Dim code As String = "Z" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Scalar("INSERT INTO hospital VALUES (@p0, 'Other Hospital'); INSERT INTO portal_settings VALUES (@p0, 'N', @p1, @p2, @p3); " &
               "INSERT INTO hospital_param VALUES (@p0, 'SMS GATEWAY URL', @p4)", code, payment, insurance, otp, smsUrl)
        Return code
    End Function

    Public Function Field(user As String, column As String) As String
        Dim value As Object = Scalar($"SELECT {column}::text FROM portal_user WHERE pun_code = @p0", user)
        Return If(TypeOf value Is String, CStr(value), Nothing)
    End Function

End Module
