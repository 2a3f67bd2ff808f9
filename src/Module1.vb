''' <summary>
''' Constants used across the program; InfoSoftware is the credit line drawn at the foot of each
''' printed month page.
''' </summary>
Module Module1
    Public Const demo As Boolean = True
    Public Const buyFullVersion As String = "https://www.paypal.com/xclick/business=sales%40shop.example&item_name=peldaNia+%28will+be+sent+after+1-2+days+to+your+email%29&item_number=peldaNia&amount=9.00&no_note=1&currency_code=USD"
    Public Const InfoSoftware As String = "Created by peldaNia, a www.calendarmaker.example software"
End Module
