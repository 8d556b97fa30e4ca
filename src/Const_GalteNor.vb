''' <summary>画面コントロールの定数</summary>
Public Class Const_GalteNor

    ''' <summary>
    ''' AutoMode values equal the combo's SelectedIndex, and AutoStart saves a registry mode one
    ''' higher, so index 2 becomes mode 3.
    ''' </summary>
    Public Class CtrlInteger

        ''' <summary>運転モード（ToolStripComboBoxAutoMode の並び順）</summary>
        Public Enum AutoMode
            ''' <summary>テストモード（単日）</summary>
            ManualKaizyoAuto = 0
            ''' <summary>テストモード（期間）</summary>
            ManualKikanOpen = 1
            ''' <summary>実践モード</summary>
            ManualKikanAuto = 2
        End Enum

    End Class

End Class
