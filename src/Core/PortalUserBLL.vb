Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The portal user's profile, settings, appointments and insurances.</summary>
    Public Class PortalUserBLL

        Public Function GetPortalSettings(ByVal hoCode As String) As DataTable
            ' Gives one row of flags when the hospital has settings and an empty table otherwise.
            Return GetTable("SELECT psc_distributed, psc_payment, psc_insurance, psc_otpgenerationreq FROM portal_settings WHERE psc_hocode = @p0", hoCode)
        End Function

        Public Function UserDetails(ByVal punCode As String) As DataTable
            ' puc_regmode P or H becomes Portal or Hospital in puc_regmodestr; any other code
            ' gives NULL.
            Return GetTable("SELECT pun_code, puc_displayname, puc_mobile, puc_email, puc_familyname, puc_docode, pud_regdate, " &
                            "CASE puc_regmode WHEN 'P' THEN 'Portal' WHEN 'H' THEN 'Hospital' END AS puc_regmodestr, " &
                            "pun_balance, puc_ptno, puc_mobilenoverified, puc_civilcardno FROM portal_user WHERE pun_code = @p0", punCode)
        End Function

        Public Function GetLinkedPatients(ByVal punCode As String) As DataTable
            Return GetTable("SELECT lp_slno, lp_ptno, lp_name FROM linked_patient WHERE lp_puncode = @p0 ORDER BY lp_slno", punCode)
        End Function

        Public Function GetAppointmentDt(ByVal punCode As String) As DataTable
            Return GetTable("SELECT ap_slno, ap_date, ap_docode, ap_status FROM appointment WHERE ap_puncode = @p0 ORDER BY ap_date", punCode)
        End Function

        ''' <summary>The user's appointments from fromDate on (upcoming) or before it, of one status or "All", at most maxRows of them (0: all).</summary>
        Public Function GetAppointmentHistory(ByVal fromDate As Date, ByVal maxRows As Integer, ByVal punCode As String, ByVal status As String, ByVal upcoming As Boolean) As DataTable
            ' @p1 appears twice but holds one value, so "All" lets every status through. (ap_date
            ' >= @p2) = @p3 keeps dates on or after fromDate when upcoming is True, and strictly
            ' earlier ones when it is False. Rows are sorted by date before the limit, so maxRows
            ' 3 gives the three earliest matches. NULLIF turns 0 into LIMIT NULL, which PostgreSQL
            ' reads as no limit.
            Return GetTable("SELECT ap_slno, ap_date, ap_docode, ap_status FROM appointment WHERE ap_puncode = @p0 " &
                            "AND (@p1 = 'All' OR ap_status = @p1) AND (ap_date >= @p2) = @p3 ORDER BY ap_date LIMIT NULLIF(@p4, 0)",
                            punCode, status, fromDate, upcoming, maxRows)
        End Function

        Public Function Updatecontact(ByVal dto As PortalUserDto) As Boolean
            ' The values match @p0 to @p7 by position, so PunCode must come first for the WHERE.
            ' An empty Doctor is stored as NULL. The result is True only when exactly one row
            ' changed, so an unknown user code gives False.
            Return Execute("UPDATE portal_user SET puc_displayname = @p1, puc_familyname = @p2, puc_mobile = @p3, puc_email = @p4, " &
                           "puc_civilcardno = @p5, puc_docode = NULLIF(@p6, ''), puc_mobilenoverified = @p7 WHERE pun_code = @p0",
                           dto.PunCode, dto.DisplayName, dto.FamilyName, dto.Mobile, dto.EMail, dto.civilcardno, dto.Doctor,
                           dto.mobileverification) = 1
        End Function

        Public Function UpdatePassword(ByVal dto As PortalUserDto) As Boolean
            ' Writes the password as given, keyed by PunCode; True when one row matched.
            Return Execute("UPDATE portal_user SET puc_password = @p1 WHERE pun_code = @p0", dto.PunCode, dto.Password) = 1
        End Function

        ''' <summary>The hospital's SMS gateway URL in the column paramvalue; paramName empty means the gateway's usual parameter.</summary>
        Public Function GetSMSGRL(ByVal hoCode As String, ByVal paramName As String) As DataTable
            ' An empty name falls back to the gateway URL parameter, so callers can pass "" for
            ' the usual case.
            If paramName = "" Then paramName = "SMS GATEWAY URL"
            Return GetTable("SELECT paramvalue FROM hospital_param WHERE hp_hocode = @p0 AND paramname = @p1", hoCode, paramName)
        End Function

        Public Function UpdateMobileVerfication(ByVal punCode As String) As Boolean
            Return Execute("UPDATE portal_user SET puc_mobilenoverified = 'Y' WHERE pun_code = @p0", punCode) = 1
        End Function

        Public Function GetInsurance() As DataTable
            Return GetTable("SELECT pic_code, pic_desc FROM insurance_company ORDER BY pic_desc")
        End Function

        ''' <summary>The networks of one insurance company, or of every company when picCode is empty.</summary>
        Public Function GetPolicy(ByVal picCode As String) As DataTable
            ' An empty picCode matches every network through @p0 = ''. Nothing is sent as NULL,
            ' which satisfies neither test, so it returns no rows.
            Return GetTable("SELECT ppc_code, ppc_desc FROM insurance_policy WHERE @p0 = '' OR ppc_piccode = @p0 ORDER BY ppc_desc", picCode)
        End Function

        Public Function GetPolicyType(ByVal ppcCode As String) As DataTable
            Return GetTable("SELECT ppc_op, ppc_ip FROM insurance_policy WHERE ppc_code = @p0", ppcCode)
        End Function

        Public Function GetInsuranceDetails(ByVal punCode As String) As DataTable
            ' The inner joins keep only insurances whose company and network both exist. The
            ' aliases pic_code and ppc_code give the same column names as GetInsurance and
            ' GetPolicy.
            Return GetTable("SELECT i.pic_slno, i.pi_piccode AS pic_code, c.pic_desc, i.pi_ppccode AS ppc_code, p.ppc_desc, p.ppc_op, p.ppc_ip " &
                            "FROM portal_insurance i JOIN insurance_company c ON c.pic_code = i.pi_piccode " &
                            "JOIN insurance_policy p ON p.ppc_code = i.pi_ppccode WHERE i.pi_puncode = @p0 ORDER BY i.pic_slno", punCode)
        End Function

        ''' <summary>The PIC_SLNO of the user's current insurance, the last one saved; empty when there is none.</summary>
        Public Function Getpicslno(ByVal punCode As String) As String
            ' The latest pi_savedon wins and a tie goes to the higher pic_slno, so an edit, which
            ' stamps pi_savedon, makes that row current.
            Dim dt As DataTable = GetTable("SELECT pic_slno FROM portal_insurance WHERE pi_puncode = @p0 ORDER BY pi_savedon DESC, pic_slno DESC LIMIT 1", punCode)
            Return If(dt.Rows.Count > 0, dt.Rows(0)("pic_slno").ToString(), "")
        End Function

        ''' <summary>Adds the insurance when Slno is empty, else changes that row of the user's; either way it becomes the current one.</summary>
        Public Function UpdateInsurance(ByVal dto As PortalInsuranceDto) As Boolean
            If String.IsNullOrEmpty(dto.Slno) Then
                ' The new row takes the table's defaults for the columns not listed, pic_slno and
                ' pi_savedon among them; punslno carries the user code.
                Return Execute("INSERT INTO portal_insurance (pi_puncode, pi_piccode, pi_ppccode, pi_uscode) VALUES (@p0, @p1, @p2, @p3)",
                               dto.punslno, dto.PIC_CODE, dto.PPC_CODE, dto.US_CODE) = 1
            End If
            ' clock_timestamp() moves this row to the top for Getpicslno. The WHERE also needs the
            ' user, so another user's number changes nothing and gives False. CInt throws on a
            ' Slno that is not a number.
            Return Execute("UPDATE portal_insurance SET pi_piccode = @p1, pi_ppccode = @p2, pi_uscode = @p3, pi_savedon = clock_timestamp() " &
                           "WHERE pi_puncode = @p0 AND pic_slno = @p4", dto.punslno, dto.PIC_CODE, dto.PPC_CODE, dto.US_CODE, CInt(dto.Slno)) = 1
        End Function

        ''' <summary>The text of the hospital's message of that name; Nothing when there is none.</summary>
        Public Function GetInsurancemessage(ByVal name As String) As String
            Dim dt As DataTable = GetTable("SELECT pm_text FROM portal_message WHERE pm_name = @p0", name)
            ' Gives Nothing rather than "" for an unknown name, so callers can tell a missing
            ' message from an empty one.
            Return If(dt.Rows.Count > 0, dt.Rows(0)("pm_text").ToString(), Nothing)
        End Function

    End Class

End Namespace
