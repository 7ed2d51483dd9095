// Stands in for the Asterisk.NET library's ManagerResponse (no registry serves that library):
// the "Response:" packet the AMI server sends back for an action.
namespace Asterisk.NET.Manager.Response
{
    public class ManagerResponse
    {
        readonly string response;

        internal ManagerResponse(string response, string message)
        {
            this.response = response;
            Message = message;
        }

        internal string Message { get; }

        /// <summary>True for "Response: Success" (and the "Goodbye" answer to Logoff).</summary>
        public bool IsSuccess() => response == "Success" || response == "Goodbye";
    }
}
