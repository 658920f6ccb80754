' Sets the calling thread's culture and resource manager, fills form labels and check box texts
' from resource strings, and looks up translated words in a table. ReloadManager should run before
' LoadLanguageLabel so that the strings come from the chosen culture. LoadWord needs
' CultureRecord, Dt_word and CurrentincCod to be filled first.
Imports System.Globalization
Imports System.Resources
Imports System.Threading
Imports System.Windows.Forms
Public Module Language
    Public CurrentResourceManager As ResourceManager = My.Resources.ResourceManager
    Public CultureRecord As New Dictionary(Of String, Integer)
    Public Dt_word As New DataTable
    Public TransRowFiltered As DataRow()
    Public TransRow As DataRow()
    Public DayInWeek() As String = New String() {"  السبت", "  الأحد", "  الإثنين", "  الثلاثاء", "  الأربعاء", "  الخميس", "  الجمعة"}
    Public CurrentCulture As CultureInfo
    Public CurrentThread As Thread
    Public CurrentincCod As Integer

    ''' <summary>
    ''' Sets both the UI culture and the formatting culture, but only on the calling thread.
    ''' ReleaseAllResources drops cached resource sets, so later GetString calls load them for the
    ''' new culture.
    ''' </summary>
    Sub ReloadManager(ByVal Lang As System.Globalization.CultureInfo)
        CurrentResourceManager.ReleaseAllResources()
        CurrentCulture = Lang
        CurrentThread = Thread.CurrentThread
        CurrentThread.CurrentUICulture = CurrentCulture
        CurrentThread.CurrentCulture = CurrentCulture
        CurrentResourceManager = My.Resources.ResourceManager
    End Sub

    Sub LoadLanguageLabel(ByVal f As Form, ByVal lang As String, Optional ByVal NewFrm As Boolean = False)
        ' Only the form's direct child controls are visited, so controls inside containers are not
        ' reached.
        For Each ctrl As Control In f.Controls
            Select Case ctrl.GetType.Name
                Case "SmartTextBox"
                    Dim al As SmartTextBox = ctrl
                    LoadLabel(al.Label)
                Case "SmartComboBox"
                    Dim al As SmartComboBox = ctrl
                    LoadLabel(al.Label)
                Case "NumericUpDown"
                    Dim al As NumericUpDown = ctrl
                Case "SmartMaskedEdit"
                    Dim al As SmartMaskedEdit = ctrl
                    LoadLabel(al.Label)
                Case "CheckBox"
                    Dim al As CheckBox = ctrl
                    al.Text = GetLabelText(al.Name)
                Case Else
            End Select
        Next
    End Sub

    Sub LoadLabel(ByVal ctrl As System.Windows.Forms.Label)
        Dim txt As String = CurrentResourceManager.GetString(ctrl.Name)
        ' A missing resource returns Nothing, which equals "" in a VB string comparison, so the
        ' label is hidden rather than blanked.
        If txt = "" Then ctrl.Visible = False Else ctrl.Text = txt
    End Sub

    Public Function GetLabelText(ByVal labelName As String) As String
        Return CurrentResourceManager.GetString(labelName)
    End Function

    Public Function LoadWord(ByVal WORDNO As String, ByVal CaseNo As Integer) As String
        Dim i As Integer
        ' An absent WORDNO throws KeyNotFoundException. The loop adds CaseNo to the base row, so
        ' base row 10 with CaseNo 2 reads row 12, and CurrentincCod picks the column.
        Dim RowIndex As Integer = CultureRecord(WORDNO)
        For i = 1 To CaseNo
            RowIndex += 1
        Next
        Return CType(Dt_word.Rows(RowIndex)(CurrentincCod), String)
    End Function
End Module
