Option Strict On
Option Explicit On

''' <summary>
''' 対戦履歴（データ）の表示ダイアログ。中身は frmMain の menuData_Click が txtHist に書き込む。
''' </summary>
Public Class DialogHist

End Class
