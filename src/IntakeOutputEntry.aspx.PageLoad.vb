' On first load it reads the outlet's nurse-station settings, exposes the bladder irrigation flag
' to client script, loads patient data and fills the entry and history repeaters.
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Partial Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' -----------------------------------
        ' Page Level Declarations
        ' -----------------------------------
        Dim lgen As New GenFunction : Dim oBLL_NurseStat As Cylaza.Sysatro.CAS.Domain.NurseStationBLL
        Dim nurse As NurseStationDto
        oBLL_NurseStat = New NurseStationBLL
        '---------------------------------------
        '1.  Page First Load 
        If Not IsPostBack Then
            nurse = oBLL_NurseStat.GetNurseParam(Session("OutletCode"))

            ' The setting is stored as Y or N in a hidden field so client-side code can read it.
            If nurse.SHOWBLADDERIRRGN Then
                hidShowBladderIrrgn.Value = "Y"
            Else
                hidShowBladderIrrgn.Value = "N"
            End If

            '2. Load Patient Demographic and Fluid Balance Information           
            LoadInPatientInfo()

            '3. Initialize Repeater
            InitializeRepeater()

            '4   Check Added "Item"
            checkIfEntryAdded()

            '5 . Initialize Repeater of History
            InitializeHistoryRepeater()

        End If
        ' This sits outside the IsPostBack check, so CheckWeightMandatory is passed to RunScript
        ' on every load, postbacks included.
        lgen.RunScript(Me, "CheckWeightMandatory();", True)

    End Sub

End Class
