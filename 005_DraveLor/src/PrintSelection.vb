' Modal dialog that reports the chosen print scope by writing a number as text into a TextBox
' owned by the caller, alongside DialogResult. The three option handlers keep at most one option
' checked, and OK turns the checked one into 0, 1 or 2.
Imports Winscale_Report.Basic_Report_Forms

Public Class PrintSelection

  'Der Rückgabewert ist
  '0  - alles Drucken
  '1  - aktuelle Selektion Drucken
  '2  - Nur aktuellen Datensatz Drucken
  Private m_resultBox As TextBox

  Public Enum printModus
    showAll = 0
    showFiltered = 1
    showselectedRows = 2
  End Enum

  Public Enum PrintOptions
    ganzeListe = 0
    aktuellSichtbareFelder = 1
    aktuellsterDatensatz = 2
  End Enum


  'Hier wird die Form aufgerufen.
  Public Sub New(ByVal iresultbox As TextBox)

    InitializeComponent()
    m_resultBox = iresultbox
    ' The integer 4 is converted to the text "4", and it stays there after Cancel or after OK with
    ' no option checked.
    m_resultBox.Text = 4 'Konstante, welche standardmäßig zurückgegeben werden soll

  End Sub

  'Ok-Button
  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

    ' The checks run in this order, so if several options were checked, the last match (printing
    ' all, 0) would win; the CheckedChanged handlers normally stop that from happening.
    Me.DialogResult = Windows.Forms.DialogResult.OK
    If m_printSelection.Checked Then
      m_resultBox.Text = 1
    End If

    If m_printSingleRow.Checked Then
      m_resultBox.Text = 2
    End If

    If m_printAll.Checked Then
      m_resultBox.Text = 0
    End If

    Me.Close()

  End Sub

  'Cancel-Button
  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()

  End Sub

  ''' <summary>
  ''' Each of the three CheckedChanged handlers clears the other two only when its own option turns
  ''' on, so unchecking triggers no further changes.
  ''' </summary>
  Private Sub m_printSelection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_printSelection.CheckedChanged

    If m_printSelection.Checked Then
      Me.m_printAll.Checked = False
      Me.m_printSingleRow.Checked = False
    End If

  End Sub

  Private Sub PrintSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Preselects the current selection (1), and its handler also clears the other two options.
    m_printSelection.Checked = True
  End Sub

  Private Sub m_printSingleRow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_printSingleRow.CheckedChanged

    If m_printSingleRow.Checked Then
      m_printSelection.Checked = False
      m_printAll.Checked = False
    End If

  End Sub

  Private Sub m_printAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_printAll.CheckedChanged

    If m_printAll.Checked Then
      m_printSelection.Checked = False
      m_printSingleRow.Checked = False
    End If

  End Sub
End Class
