/*
 * Serves MVC actions, guarded by CheckLoginFilter, that return views or JSON text for client trees
 * and paged grids, reading and writing through one EmpDC data context held by the controller
 * instance. Several actions take the employee id and other values from Session, so those session
 * keys must be set by earlier requests. Paged actions read page and rows from the posted form and
 * answer with a total plus one slice. Trees are built either fully by recursion in one call or one
 * level per request keyed by the posted ID.
 */
using Emp.Models;
using System;
using System.Data.Linq;
using System.Linq;
using System.Web;
using System.Web.Mvc;
using System.Linq.Expressions;
using Emp.Controllers.Filters;
namespace Emp.Controllers
{
    [CheckLoginFilter]
    public class HomeController : Controller
    {
        /// <summary>
        /// Shared by every action on this instance; rZyRz and wZyRz queue changes on it and write
        /// them with SubmitChanges.
        /// </summary>
        EmpDC db=new EmpDC();
        public ActionResult Index()
        {
            return View();
        }


        //工作 类别 树
        public ActionResult WorkTree2()
        {
            string j = sTree(null);
            return Content(j);
        }
        /// <summary>
        /// Returns the JSON array of children of pid, querying one level and recursing on each
        /// child's id; an empty string for no rows means leaves get no children key. Example: root
        /// A with child B yields [{"id":"A","text":..,"children":[{"id":"B","text":..}]}].
        /// </summary>
        private string sTree(string pid)
        {
            // object.Equals lets the top call, with pid null, match rows whose PID is null.
            var a1 = db.工作.Where(a => object.Equals(a.PID, pid));
            var a2 = from a in a1
                     select new { id = a.ID, text = a.名称 };
            string l;
            if (a2.Count() == 0) { l = ""; }
            else
            {
                l = "["; foreach (var a in a2)
                {
                    l += "{\"id\":\"" + a.id + "\",\"text\":\"" + a.text + "\"";
                    var l1 = sTree(a.id); if (l1 != "") { l += ",\"children\":" + l1; }
                    l += "},";
                }
                // Removes the comma left after the last object before closing the array.
                l = l.TrimEnd(',') + "]";
            }
            return l;
        }
        /// <summary>
        /// Lazy tree: without a posted ID it returns top-level rows (empty or null PID), all closed
        /// so the client asks for their children later; with an ID it returns that node's children,
        /// open when 末级 is true.
        /// </summary>
        public ActionResult WorkTree()
        {
            string id = Request.Form["ID"];
            if (string.IsNullOrEmpty(id))
            {
                var a1 = db.工作.Where(a => a.PID == "" || a.PID == null
                    );
                var a2 = from a in a1
                         select new { id = a.ID, text = a.名称, state = "closed" };
                return Json(a2);
            }
            else
            {
                var a1 = db.工作.Where(a => a.PID == id);
                var a2 = from a in a1
                         select new { id = a.ID, text = a.名称, state = (bool)a.末级 ? "open" : "closed" };
                return Json(a2);
            }
        }
        
        //公共
        public ActionResult About()
        {
            ViewBag.Message = "Your application description page.";

            return View();
        }

        public ActionResult Contact()
        {
            ViewBag.Message = "Your contact page.";

            return View();
        }


        //职员日志
        public ActionResult ZyRz()
        {
            return View();
        }
        public ActionResult rZyRz()
        {
            int yId = Convert.ToInt32(Session["yId"]);
            // Latest logged date for this employee; with no rows Max gives null and yesterday is
            // used, so filling starts today.
            DateTime a0 = db.职员日志.Where(y => y.职员ID == yId).Select(y => (DateTime?)y.日期).Max() ?? DateTime.Today.AddDays(-1);
            // Inserts one empty row per missing day up to four days past today. Example: latest
            // date is two days ago, so rows from yesterday through today plus 4 are added, six in
            // all; if rows already reach that far the loop does not run.
            for (DateTime b = a0.AddDays(1); b <= DateTime.Today.AddDays(4d); b = b.AddDays(1d))
            {
                Emp.Models.职员日志 z = new Emp.Models.职员日志();
                z.职员ID = yId;
                z.姓名 = Session["yXm"].ToString();
                z.日期 = b;
                db.职员日志.InsertOnSubmit(z);
            }
            db.SubmitChanges();
            DateTime d1 = Convert.ToDateTime(Session["d1"]);
            DateTime d2 = Convert.ToDateTime(Session["d2"]);
            int page = Convert.ToInt32(Request.Form["page"]);
            int rows = Convert.ToInt32(Request.Form["rows"]);            
            // ToList runs the filtered query first so the date can be formatted in memory; rows
            // come newest first.
            var jj = from a in db.职员日志.Where(a => a.职员ID == yId && a.日期 >= d1 && a.日期 <= d2).OrderByDescending(a => a.日期).ToList() 
                    select new {  a.ID,日期 = a.日期.ToString("yyyy-MM-dd dddd"),a.姓名,a.j上午,a.s上午,a.j下午,a.s下午 };           
            // Total counts every matching row; page is 1-based, so page 2 with rows 10 skips 10
            // and takes 10.
            return Content("{\"total\":" + jj.Count() + ",\"rows\":" + new System.Web.Script.Serialization.JavaScriptSerializer().Serialize(jj.Skip((page - 1) * rows).Take(rows)) + "}");
        }
        public ActionResult wZyRz()
        {
            int ID = Convert.ToInt32(Request.Form["ID"]);
            int yId = Convert.ToInt32(Session["yId"]);
            // Matching on both ID and the session employee limits the update to that employee's
            // own row.
            var y = db.职员日志.Where(a => a.ID == ID && a.职员ID == yId).SingleOrDefault();
            y.j上午 = Request.Form["j上午"];
            y.s上午 = Request.Form["s上午"];
            y.j下午 = Request.Form["j下午"];
            y.s下午 = Request.Form["s下午"];
            db.SubmitChanges();
            return Content("1");
        }
       
        
        //记账凭证
        public ActionResult JzPz()
        {
            return View();
        }
        public ContentResult rJzPz()
        {
            int page = Convert.ToInt32(Request.Form["page"]);
            int rows = Convert.ToInt32(Request.Form["rows"]);
            // Ordering by ID keeps Skip/Take pages consistent between requests.
            var jj = from a in db.凭证.OrderBy(a => a.ID) select new {a.编号,a.摘要,a.借方};
            return Content("{\"total\":" + jj.Count() + ",\"rows\":" + new System.Web.Script.Serialization.JavaScriptSerializer().Serialize(jj.Skip((page - 1) * rows).Take(rows)) + "}");
        }
        public ActionResult First()
        {
            return View();
        }


        //职工
        public ActionResult ZgTree()
        {
            return View();
        }
        

        //职工 树
        public ActionResult rTrZg()
        {
            // The range passed to DwGc is fixed here, not taken from the request.
            DateTime d1 = new DateTime(2013, 01, 01);
            DateTime d2 = new DateTime(2013, 12, 31);
            string id = Request.Form["ID"];
            if (string.IsNullOrEmpty(id))
            {
                var x1 = db.DwGc("01", d1, d2).Where(a => a.PID == "" || a.PID == null);
                var x2 = from a in x1
                         select new { id = a.ID, text = a.名称, state = "closed" };
                return Json(x2);
            }
            else
            {
                var x1 = db.DwGc("01", d1, d2).Where(a => a.PID == id);
                var x2 = from a in x1
                         select new { id = a.ID, text = a.名称, state = (a.zg == 2) ? "open" : "closed" };
                return Json(x2);
            }
        }

        //岗位
        public ActionResult rGw()
        {
            int yId = Convert.ToInt32(Session["yId"]);
            var a1 = db.职员.Where(a => a.ID == yId);
            // The byte cast gives this main-post row (xh 0) the same anonymous shape as the rows
            // below, which Concat needs to join them.
            var a2 = from a in a1 select new { gw = a.岗位, bm = a.部门, dw = a.分子简称, xh = (byte)0 };
            var a3 = db.职员岗位.Where(a => a.职员ID == yId);
            var a4 = from a in a3 select new { gw = a.岗位, bm = a.部门, dw = a.分子简称, xh = a.序号 };
            return Json(a2.Concat(a4));
        }
       



        //期间树
        public ActionResult QjTree()
        {            
            // A fixed tree built by concatenating literals; commas and closing brackets are split
            // across the pieces, so they form valid JSON only in the order joined below.
            string jj1="[{\"id\":\"0\",\"text\":\"(全部)\",\"children\":[";            
            string jj2="{\"id\":\"00\",\"text\":\"自定义期间\"}";
            string jj31=",{\"id\":\"01\",\"text\":\"今年(2014)\",\"children\":[";
            string jj32="{\"id\":\"1421\",\"text\":\"2014年1季度\",\"children\":[";
            string jj33="{\"id\":\"1403\",\"text\":\"2014年3月\"},";            
            string jj34="{\"id\":\"1402\",\"text\":\"2014年2月\"},";
            string jj35="{\"id\":\"1401\",\"text\":\"2014年1月\"}";

            string jj36="]}]}";
            // Marked closed with no children in this response.
            string jj4=",{\"id\":\"02\",\"text\":\"往年\",\"state\":\"closed\"}";
            string jj=jj1+jj2+jj31+jj32+jj33+jj34+jj35+jj36+jj4+"]}]";
            return Content(jj);            
        }
        public ActionResult GwUpdate()
        {
            int jj = 0;
            // Keeps the chosen post, department and unit names in Session for later requests; the
            // response is always "1".
            Session["GwMc"]=Request.Form["GwMc"];
            Session["BmMc"] = Request.Form["BmMc"];
            Session["DwJc"] = Request.Form["DwJc"];
            jj = 1;      
            return Content(jj.ToString());
        }
        public ActionResult Working()
        {
            return View();
        }
    }
}
