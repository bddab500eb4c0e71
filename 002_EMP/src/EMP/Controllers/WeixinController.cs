/*
 * Answers a mobile client with JSON strings. Login matches an employee by name and password and
 * stores the ID and name in the session, which WenJian2, FuJian and FuJianA read. WenJian and
 * WenJian2 list signed documents or notices, and WenJian2 lists only those linked to the session
 * employee. FuJian lists attachments and FuJianA sends one. The JSON actions catch any exception
 * and return {"ID":-1}.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Mvc;
using Emp.Models;

namespace Emp.Controllers
{
    public class WeixinController : Controller
    {
        EmpDC db = new EmpDC();
        /****************************** 验证签名 = 微信token的验证
         更改当前网址为域名地址，
         然后token验证地址为http://域名  
         原理：向服务器发送echostr ,然后服务器返回echostr, 如果返回正常，则验证通过。
         */
        [HttpGet]
        public string Verify(string signature, string timestamp, string nonce, string echoStr)
        {
            return echoStr;
        }

        /// <summary>
        /// 登录，返回职员信息
        /// </summary>
        /// <param name="uxm">userInfo.nickName</param>
        /// <param name="pwd">userInfo.customInfo</param>
        /// <returns></returns>
        public string Login(string uxm, string pwd)
        {
            string json = "";
            try
            {
                // Single throws when no row or several rows match, and the catch turns either case
                // into {"ID":-1}.
                var data = from a in db.职员 where a.姓名 == uxm && a.PW == pwd
                           select new { a.ID, xm = a.姓名, sj = a.手机, gw = a.岗位, bm = a.部门, fzid = a.分子ID, dwid = a.分子ID, dwjc = a.分子简称, jzgw = a.岗位 };
                var a1 = data.Single();
                Session["职员ID"] = a1.ID;
                Session["姓名"] = a1.xm;
                json = new System.Web.Script.Serialization.JavaScriptSerializer().Serialize(a1);
            }
            catch { json = json = "{\"ID\":-1}"; }
            return json;
        }

        /// <summary>
        /// 文件、通知
        /// </summary>
        /// <param name="lb">wj，tz</param>
        /// <returns></returns>
        [HttpGet]
        public string WenJian(string lb)
        {
            string json = "";
            try
            {
                // Only rows with a sign-off date are kept. lb "tz" keeps notices (类别 通知), "wj"
                // keeps all other categories, and any other lb matches nothing, which gives "[]".
                var data = from a in db.文件 where a.签批日期 != null && (lb=="tz" && a.类别=="通知" || lb=="wj" && a.类别!="通知")
                           orderby a.日期 descending
                           select new
                           {
                               a.gz,
                               a.ID,
                               qprq = a.签批日期,
                               rq = a.日期,
                               bh = a.编号,
                               lb = a.类别,
                               mc = a.名称,
                               bz = a.备注,
                               bm = a.部门,
                               jbr = a.经办人,
                           };
                // Newest first, at most 100 rows.
                var a1 = data.Take(100);

                json = new System.Web.Script.Serialization.JavaScriptSerializer().Serialize(a1);
                json = strJson(json);
            }
            catch { json = json = "{\"ID\":-1}"; }
            return json;
        }
        public string WenJian2(string lb, int yi, string gw, string dw)
        {
            string json = "";
            try
            {
                // Convert.ToInt32 turns a missing session value into 0, so without Login the join
                // filters on employee ID 0.
                int zyid = Convert.ToInt32(Session["职员ID"]);
                // Same filter as WenJian, plus an inner join that keeps only documents with a 文员
                // row for this employee.
                var data =
                    from a in db.文件
                    join b in db.文员 on a.ID equals b.文件ID
                    where a.签批日期 != null && (lb == "tz" && a.类别 == "通知" || lb == "wj" && a.类别 != "通知")
                    && b.职员ID == zyid
                    orderby a.日期 descending
                    select new
                           {
                               a.gz,
                               a.ID,
                               qprq = a.签批日期,
                               rq = a.日期,
                               bh = a.编号,
                               lb = a.类别,
                               mc = a.名称,
                               bz = a.备注,
                               bm = a.部门,
                               jbr = a.经办人,
                           };
                var a1 = data.Take(100);

                json = new System.Web.Script.Serialization.JavaScriptSerializer().Serialize(a1);
                json = strJson(json);
            }
            catch { json = json = "{\"ID\":-1}"; }
            return json;
        }
        /// <summary>
        /// 中文转换：JSON返回 \/Date(1401456000000)\/ 类型的转换代码
        /// </summary>
        private string strJson(string json)
        {
            // Rewrites each \/Date(ms)\/ token from JavaScriptSerializer as local "yyyy-MM-dd
            // HH:mm" inside the existing quotes. Negative (pre-1970) values fail \d+ and stay
            // unchanged.
            json = System.Text.RegularExpressions.Regex.Replace(json, @"\\/Date\((\d+)\)\\/", match =>
            {
                // The digits are milliseconds since the Unix epoch. ToLocalTime treats this
                // Unspecified-kind value as UTC, so 3600000 means one hour after the epoch before
                // the time-zone shift.
                DateTime dt = new DateTime(1970, 1, 1);
                dt = dt.AddMilliseconds(long.Parse(match.Groups[1].Value));
                dt = dt.ToLocalTime();
                return dt.ToString("yyyy-MM-dd HH:mm");
            });
            return json;
        }
        private string tableName(short gz)
        {
            // Returns the 表 name of the 工作 row whose i equals gz. First throws if there is none,
            // which FuJian reports as {"ID":-1}.
            return db.工作.Where(a => a.i == gz).Select(a => a.表).First();
        }
        /// <summary>
        /// 返回工作附件列表
        /// </summary>
        /// <param name="gz"></param>
        /// <param name="di">工作表序号</param>
        /// <returns></returns>
        public string FuJian(short gz, int di)
        {
            string json = "";
            try
            {
                // With no logged-in name in the session, control jumps to the catch and the call
                // returns {"ID":-1}.
                if (Session["姓名"] == null) throw new Exception();
                string tn = tableName(gz);
                // Attachments are keyed by table name and row number ri, so gz chooses the table
                // and di chooses the row.
                var data = db.附件.Where(a => a.表 == tn && a.ri == di).Select(a => new { a.ID, xh = a.序, mc = a.名称, rq = a.日期, dx = a.大小 });
                json = new System.Web.Script.Serialization.JavaScriptSerializer().Serialize(data);
                json = strJson(json);
            }
            catch { json = json = "{\"ID\":-1}"; }
            return json;
        }
        /// <summary>
        /// 下载附件
        /// </summary>
        /// <param name="id">附件ID</param>
        /// <returns></returns>
        public ActionResult FuJianA(int id)
        {
            try
            {
                // A missing session, an unknown id (First throws) or any other failure returns
                // null, which MVC sends as an empty response.
                if (Session["姓名"] == null) throw new Exception();
                var data = db.附件.Where(a => a.ID == id).Select(a => new { a.文件 });
                // Sent with a generic binary content type and no download file name.
                return File(data.First().文件.ToArray(), "application/octet-stream");
            }
            catch { return null; }

        }
    }
}
