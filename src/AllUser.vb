''' <summary>
''' Session state shared by every form. FrmLogin fills the user's part; the openers in
''' FrmWelleDor set EditActive, SaleID and the other keys of the record to open.
''' </summary>
Module AllUser
    Public MUserName As String = ""
    Public MUserID As String = ""
    Public MDST As String = ""
    Public MDServerName As String = ""
    Public MDServerUser As String = ""
    Public MDServerPassword As String = ""
    Public MDDatabaName As String = ""
    Public Mpermiss As String = ""
    Public Mpermiss_ID As Integer
    Public MWorkSetting As String = ""
    Public Prov_Id As String = ""
    Public Prov As String = ""
    Public Dist As String = ""
    Public Location_Dist_id As String = ""
    Public longset As String = ""
    Public Office_NM As String = ""
    Public Location_nm As String = ""
    Public MDLanguage As Integer

    Public EditActive As Boolean
    Public SaleID As String = ""
    Public Vaccin_Date As String = ""
    Public Book_id As String = ""
    Public Baby_id As String = ""

    ' What a picker hands back: "" in CustID or MDCusID means nothing was picked.
    Public CustID As String = ""
    Public CustNm As String = ""
    Public MDCusID As String = ""
    Public MDCusName As String = ""

    Public Count_K As Double
    Public QtyCK As Double

    Public RSC As ADODB.Recordset = New ADODB.Recordset
End Module
