' Builds a form that takes a project from its caller, fills date, time and slip-number fields when
' it loads, and opens a modal detail dialog from one button. The stored project is the only state
' shared between the constructor and the button handler.
Imports Winscale_Connect

Public Class Waegung_details
    '========================================================================
    '   Declarations
    '========================================================================

    Dim m_Project As Winscale_Connect.Project

#Region "PROPERTY DECLARATIONS"


#End Region

    '========================================================================
    '   Constructors
    '========================================================================

    Public Sub New(ByVal iproject As Winscale_Connect.Project)
        InitializeComponent()
        ' Kept so the detail button can hand the same project to the dialog.
        m_Project = iproject

    End Sub

#Region "EVENTS"
    '========================================================================
    '   Events
    '========================================================================

    Private Sub Waegung_details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Runs on load, after InitializeComponent has created the controls it writes to.
        Call SetStartValues()


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_avv_detail.Click

        Dim Formular As New DraveLor.Detail_VNN(m_Project, m_avv, m_avv_bezeichnung)

        ' Set before ShowDialog, giving the dialog a two-column query of number and description.
        Formular.LinkedTable = "SELECT EAK_Nummer, EAK_Bezeichnung from T_EAK_NUMMER"

        Formular.ShowDialog()
        ' A form shown with ShowDialog is not disposed on closing, so it is released here.
        Formular.Dispose()

    End Sub
#End Region

    '========================================================================
    '   Private Methods
    '========================================================================

#Region "PRIVATE METHODS"

    Private Sub SetStartValues()
        ' Any exception while filling the fields is swallowed, and the form still opens.
        Try


            ' Date parts are not zero-padded, so day 5 of month 3 shows as "5.3." followed by the year;
            ' minutes are padded to two digits, so 9:05 shows as "9:05".
            m_Date.Text = Today.Day.ToString & "." & Today.Month.ToString & "." & Today.Year.ToString
            m_time.Text = Now.Hour.ToString & ":" & Now.Minute.ToString("00")

            ' The slip number starts at "0" each time the form loads.
            m_wiegescheinnummer.Text = "0"
        Catch

        End Try
    End Sub


#End Region

End Class
