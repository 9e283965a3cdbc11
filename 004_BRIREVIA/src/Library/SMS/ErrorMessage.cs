/*
 * Holds an SMS error text, where any non-empty text counts as an error.
 */
namespace BRIREVIA.Library.SMS
{
    public sealed class ErrorMessage
    {
        string _message;
        public ErrorMessage()
        {
            _message = string.Empty;
        }
        public string Message
        {
            get { return _message; }
            set { _message = value; }
        }
        /// <summary>
        /// Setting Message to null or empty clears the error state.
        /// </summary>
        public bool HasError
        {
            get { return !string.IsNullOrEmpty(_message);  }
        }
    }
}
