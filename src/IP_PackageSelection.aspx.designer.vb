Partial Public Class IP_PackageSelection

    '''<summary>
    '''ScriptManger1 control.
    '''</summary>
    Protected WithEvents ScriptManger1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''titile control.
    '''</summary>
    Protected WithEvents titile As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''UpdateProgess1 control.
    '''</summary>
    Protected WithEvents UpdateProgess1 As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''txtPatientID control.
    '''</summary>
    Protected WithEvents txtPatientID As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''btnPatientSearch control.
    '''</summary>
    Protected WithEvents btnPatientSearch As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnGetDate control.
    '''</summary>
    Protected WithEvents btnGetDate As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txtSalutation control.
    '''</summary>
    Protected WithEvents txtSalutation As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtName control.
    '''</summary>
    Protected WithEvents txtName As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtAddress1 control.
    '''</summary>
    Protected WithEvents txtAddress1 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtAddress2 control.
    '''</summary>
    Protected WithEvents txtAddress2 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtAddress3 control.
    '''</summary>
    Protected WithEvents txtAddress3 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtAddress4 control.
    '''</summary>
    Protected WithEvents txtAddress4 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtIpno control.
    '''</summary>
    Protected WithEvents txtIpno As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidIpno control.
    '''</summary>
    Protected WithEvents hidIpno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidDecimal control.
    '''</summary>
    Protected WithEvents hidDecimal As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtAdmissionDate control.
    '''</summary>
    Protected WithEvents txtAdmissionDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidDisdate control.
    '''</summary>
    Protected WithEvents hidDisdate As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtBed control.
    '''</summary>
    Protected WithEvents txtBed As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtRoomCategory control.
    '''</summary>
    Protected WithEvents txtRoomCategory As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtAge control.
    '''</summary>
    Protected WithEvents txtAge As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDocAdmitted control.
    '''</summary>
    Protected WithEvents txtDocAdmitted As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtPackName control.
    '''</summary>
    Protected WithEvents txtPackName As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidPkcode control.
    '''</summary>
    Protected WithEvents hidPkcode As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hidEdit control.
    '''</summary>
    Protected WithEvents hidEdit As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''txtAmount control.
    '''</summary>
    Protected WithEvents txtAmount As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtStdate control.
    '''</summary>
    Protected WithEvents txtStdate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtDuration control.
    '''</summary>
    Protected WithEvents txtDuration As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtEndDate control.
    '''</summary>
    Protected WithEvents txtEndDate As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''btAddPack control.
    '''</summary>
    Protected WithEvents btAddPack As Global.System.Web.UI.HtmlControls.HtmlButton

    '''<summary>
    '''btClearPack control.
    '''</summary>
    Protected WithEvents btClearPack As Global.System.Web.UI.HtmlControls.HtmlButton

    '''<summary>
    '''label1 control.
    '''</summary>
    Protected WithEvents label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''rptPackage control.
    '''</summary>
    Protected WithEvents rptPackage As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''DvDataTable control.
    '''</summary>
    Protected WithEvents DvDataTable As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''SummaryDiv control.
    '''</summary>
    Protected WithEvents SummaryDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btSave control.
    '''</summary>
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected WithEvents btnSave As Global.System.Web.UI.HtmlControls.HtmlInputSubmit

    '''<summary>
    '''btClear control.
    '''</summary>
    Protected WithEvents btClear As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnClose control.
    '''</summary>
    Protected WithEvents btnClose As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

End Class
