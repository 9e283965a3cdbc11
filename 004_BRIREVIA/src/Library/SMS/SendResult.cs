namespace BRIREVIA.Library.SMS
{
    /// <summary>
    /// What the service gave back for one sent message: its id and status, with the recipient's tag.
    /// </summary>
    public sealed class SendResult
    {
        long _recid;
        byte _status;
        object _tag;
        public SendResult(long recId, byte status, object tag)
        {
            _recid = recId;
            _status = status;
            _tag = tag;
        }
        public long RecId
        {
            get { return _recid; }
        }
        public byte Status
        {
            get { return _status; }
        }
        public object Tag
        {
            get { return _tag; }
        }
    }
}
