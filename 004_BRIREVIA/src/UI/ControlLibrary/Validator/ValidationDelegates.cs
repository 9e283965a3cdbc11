namespace BRIREVIA.UI.ControlLibrary.Validator
{
    /// <summary>
    /// سنجش آمادگی داده برای شروع عمل اعتبارسنجی
    /// </summary>
    /// <param name="sender">شی در حال سنجش شدن</param>
    /// <param name="e">پارامترهای مورد نظر</param>
    public delegate void ValidationEventHandler(object sender, ValidationEventArgs e);      
}
