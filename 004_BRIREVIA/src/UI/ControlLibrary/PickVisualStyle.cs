namespace BRIREVIA.UI.ControlLibrary
{
    /// <summary>
    /// چشم پوش استایل انتخاب
    /// </summary>
    public enum PickVisualStyle
    {
        /// <summary>
        /// پیش فرض
        /// </summary>
        None,
        /// <summary>
        /// خاكستري
        /// </summary>
        Gray,
        /// <summary>
        /// قرمز
        /// </summary>
        Red,
        /// <summary>
        /// سبز
        /// </summary>
        Green,
        /// <summary>
        /// آبي
        /// </summary>
        Blue
    }

}
