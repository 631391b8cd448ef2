Namespace Cylaza.Sysatro.CAS.Domain
    Public Class PortalUserBLL
        ' The portal user whose user name or mobile number, and password, match.
        Public Function ValidateUser(ByVal userNameOrMobile As String, ByVal password As String) As PortalUserDto
            Dim users As DataTable = GetTable("SELECT PUN_CODE, PUN_USERNAME, PUN_PATIENTNO, PUN_DISPLAYNAME, PUN_BALANCE FROM portal_user" &
                " WHERE (PUN_USERNAME = @user OR PUN_MOBILE = @user) AND PUN_PASSWORD = @password", "@user", userNameOrMobile, "@password", password)
            If users.Rows.Count = 0 Then Throw New ApplicationException("Invalid User Name / Mobile Number or Password")
            Dim row As DataRow = users.Rows(0)
            Return New PortalUserDto With {.PunCode = row("PUN_CODE").ToString(), .UserName = row("PUN_USERNAME").ToString(),
                .PatientNo = row("PUN_PATIENTNO").ToString(), .DisplayName = row("PUN_DISPLAYNAME").ToString(), .Balance = CDec(row("PUN_BALANCE"))}
        End Function

        ' The portal settings of that hospital; "" gives every hospital's.
        Public Function GetPortalSettings(ByVal hospitalCode As String) As DataTable
            Return GetTable("SELECT MH_CODE, PSC_DEFAULTHOSPITAL, PSC_DEFPORTALUSCODE FROM portal_settings WHERE @hospital = '' OR MH_CODE = @hospital",
                "@hospital", hospitalCode)
        End Function

        Public Function GetInsurance() As DataTable
            Return GetTable("SELECT PIC_CODE, PIC_DESC FROM insurance_company ORDER BY PIC_DESC")
        End Function

        ' The policies (networks) of that company; "" gives all of them.
        Public Function GetPolicy(ByVal insuranceCode As String) As DataTable
            Return GetTable("SELECT PPC_CODE, PPC_DESC FROM insurance_policy WHERE @insurance = '' OR PIC_CODE = @insurance ORDER BY PPC_DESC",
                "@insurance", insuranceCode)
        End Function

        Public Function GetPolicyType(ByVal policyCode As String) As DataTable
            Return GetTable("SELECT PPC_OP, PPC_IP FROM insurance_policy WHERE PPC_CODE = @policy", "@policy", policyCode)
        End Function

        ' The portal message stored under that key; Nothing when there is none.
        Public Function GetInsurancemessage(ByVal key As String) As String
            Dim messages As DataTable = GetTable("SELECT PM_TEXT FROM portal_message WHERE PM_KEY = @key", "@key", key)
            Return If(messages.Rows.Count = 0, Nothing, messages.Rows(0)("PM_TEXT").ToString())
        End Function

        ' Stores the company and policy for the portal user: a new row when Slno is "", else that row.
        Public Function UpdateInsurance(ByVal insurance As PortalInsuranceDto) As Boolean
            Dim sql As String = If(insurance.Slno = "",
                "INSERT INTO portal_user_insurance (PUN_SLNO, US_CODE, PIC_CODE, PPC_CODE) VALUES (@user, @usercode, @insurance, @policy)",
                "UPDATE portal_user_insurance SET US_CODE = @usercode, PIC_CODE = @insurance, PPC_CODE = @policy WHERE PIC_SLNO = @slno AND PUN_SLNO = @user")
            Return Execute(sql, "@user", insurance.punslno, "@usercode", insurance.US_CODE, "@insurance", insurance.PIC_CODE,
                "@policy", insurance.PPC_CODE, "@slno", insurance.Slno) > 0
        End Function

        ' The patient's insurances, with the company and policy names.
        Public Function GetInsuranceDetails(ByVal portalUserCode As String) As DataTable
            Return GetTable("SELECT c.PIC_DESC, i.PIC_CODE, p.PPC_DESC, i.PPC_CODE, i.PIC_SLNO, i.PUN_SLNO FROM portal_user_insurance i" &
                " JOIN insurance_company c ON c.PIC_CODE = i.PIC_CODE JOIN insurance_policy p ON p.PPC_CODE = i.PPC_CODE" &
                " WHERE i.PUN_SLNO = @user ORDER BY i.PIC_SLNO", "@user", portalUserCode)
        End Function

        ' The row of the patient's selected insurance; "" when none is selected.
        Public Function Getpicslno(ByVal portalUserCode As String) As String
            Dim selected As DataTable = GetTable("SELECT PIC_SLNO FROM portal_user_insurance WHERE PUN_SLNO = @user AND PIC_SELECTED = 'Y'",
                "@user", portalUserCode)
            Return If(selected.Rows.Count = 0, "", selected.Rows(0)("PIC_SLNO").ToString())
        End Function

        ' Makes that row, if it is the patient's, the patient's only selected insurance.
        Public Function UpdatePortalInsurance(ByVal portalUserSlno As String, ByVal insuranceSlno As String) As Boolean
            If Execute("UPDATE portal_user_insurance SET PIC_SELECTED = 'Y' WHERE PIC_SLNO = @slno AND PUN_SLNO = @user",
                    "@slno", insuranceSlno, "@user", portalUserSlno) = 0 Then Return False
            Execute("UPDATE portal_user_insurance SET PIC_SELECTED = 'N' WHERE PUN_SLNO = @user AND PIC_SLNO <> @slno",
                "@slno", insuranceSlno, "@user", portalUserSlno)
            Return True
        End Function
    End Class
End Namespace
