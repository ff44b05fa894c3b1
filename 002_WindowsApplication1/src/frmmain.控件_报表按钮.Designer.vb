Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents UC_Btn_Down_report_zhkh1 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkc1 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcx1 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcw3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhywy3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhhy3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcg3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhgys3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhxs3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkh3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkc3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcx3 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcw4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhywy4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhhy4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcg4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhgys4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhxs4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkh4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkc4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcx4 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcw2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhywy2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhhy2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcg2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhgys2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhxs2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkh2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkc2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcx2 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcw6 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhywy6 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhhy6 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcg6 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhgys6 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhxs6 As UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkh6 As UC_Btn_Down_report
End Class
