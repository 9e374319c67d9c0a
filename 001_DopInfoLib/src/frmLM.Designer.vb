Partial Class frmLM
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Post As System.Windows.Forms.RadioButton
    Friend WithEvents Strok As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Sud As System.Windows.Forms.RadioButton
    Friend WithEvents Dog As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents bOk As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tKode As System.Windows.Forms.TextBox
    Friend WithEvents tDate As System.Windows.Forms.TextBox
    Friend WithEvents tRegNum As System.Windows.Forms.TextBox
    Friend WithEvents tIdent As System.Windows.Forms.TextBox
    Friend WithEvents tEval As System.Windows.Forms.TextBox

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer
End Class
