''' <summary>
''' Holds shared Persian text for message boxes: two box titles plus notices for save, edit, delete
''' confirmation, delete success, duplicate entries and errors.
''' </summary>
Module msg_str
    Public title_msg_info As String = "پیام اطلاعاتی"
    Public title_msg_buzz As String = "پیام هشدار"
    Public save_msg As String = "اطلاعات  وارد شده با موفقیت ذخیره شد"
    Public edit_msg As String = "اطلاعات موجود با موفقیت ویرایش شد"
    Public del_msg As String = "آیا مایل به حذف اطلاعات می باشید؟"
    Public del_ok As String = "اطلاعات با موفقیت حذف شد"
    Public tekrari As String = "اطلاعات وارد شده تکراری می باشد"
    Public error_msg As String = "متاسفانه در انجام عملیات مورد نظر خطایی رخ داده است"


End Module
