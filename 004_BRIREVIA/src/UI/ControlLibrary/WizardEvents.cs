namespace BRIREVIA.UI.ControlLibrary
{
    #region WizardButton
    /// <summary>
    /// دکمه مربوط به ویزارد
    /// </summary>
    public enum WizardButton { Next, Back };
    #endregion

    #region Events Handler

    /// <summary>
    /// در حال تغییر گام
    /// </summary>
    /// <param name="sender">ویزارد فعلی</param>
    /// <param name="e">پارامترهای مورد نظر</param>
    public delegate void StepChangingEventHandler(WizardStepByStep sender, StepChangingEventArgs e);

    /// <summary>
    /// تغییر گام صورت گرفته است
    /// </summary>
    /// <param name="sender">ویزارد فعلی</param>
    /// <param name="e">پارامترهای مورد نظر</param>
    public delegate void StepChangedEventHandler(WizardStepByStep sender, StepChangedEventArgs e);
    #endregion
}
