// Stand-in for SMTPQMGRLib.SmtpQMgr (the SMTPQ service controller): no queue service is installed here, so there is none to stop or delete.
namespace SMTPQMGRLib
{
    public class SmtpQMgr
    {
        public int StopSmtpQ() => 1;

        public int DeleteSmtpQ() => 1;
    }
}
