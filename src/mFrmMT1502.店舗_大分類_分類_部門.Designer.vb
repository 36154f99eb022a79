Partial Class mFrmMT1502
    Inherits System.Windows.Forms.Form

    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents lbl店舗 As System.Windows.Forms.Label
    Private WithEvents txt店舗From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl大分類 As System.Windows.Forms.Label
    Private WithEvents txt大分類From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Private WithEvents txt分類From As NnsTextBox.NnsTextBox
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents lbl処理区分 As System.Windows.Forms.Label
    Friend WithEvents lbl部門 As System.Windows.Forms.Label
    Private WithEvents txt部門From As NnsTextBox.NnsTextBox
    Private WithEvents txt日付From As NnsTextBox.NnsTextBox
    Friend WithEvents lbl日付 As System.Windows.Forms.Label
    Private WithEvents txt部門To As NnsTextBox.NnsTextBox
    Private WithEvents txt分類To As NnsTextBox.NnsTextBox
    Private WithEvents txt大分類To As NnsTextBox.NnsTextBox
    Private WithEvents txt店舗To As NnsTextBox.NnsTextBox
    Friend WithEvents lbl部門から As System.Windows.Forms.Label
    Friend WithEvents lbl分類から As System.Windows.Forms.Label
    Friend WithEvents lbl大分類から As System.Windows.Forms.Label
    Friend WithEvents lbl店舗から As System.Windows.Forms.Label
    Friend WithEvents lbl日付NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl店舗NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl大分類NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl分類NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl部門NmFrom As System.Windows.Forms.Label
    Friend WithEvents lbl部門NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl分類NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl大分類NmTo As System.Windows.Forms.Label
    Friend WithEvents lbl店舗NmTo As System.Windows.Forms.Label
    Friend WithEvents gbox_chk_1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbo部門From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo分類From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo大分類From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo店舗From As System.Windows.Forms.ComboBox
    Friend WithEvents cbo部門To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo分類To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo大分類To As System.Windows.Forms.ComboBox
    Friend WithEvents cbo店舗To As System.Windows.Forms.ComboBox
End Class
