/*
 * Signs a staff member in by matching name and password against 职员 rows. On success it stores the
 * name, ID and current-month bounds in Session and redirects to Home.
 */
using System;
using System.Linq;
using System.Web.Mvc;
using Emp.Models;

namespace Emp.Controllers
{
    public class AccountController : Controller
    {
        EmpDC db = new EmpDC();

        //登录
        public ActionResult Login()
        {
            return View();
        }

        //职员登录：Home 所用的 yXm、yId 与期间 d1、d2（本月）
        [HttpPost]
        public ActionResult Login(LoginViewModel model)
        {
            if (ModelState.IsValid)
            {
                // SingleOrDefault gives null when no row matches and throws when two rows share
                // the name and password.
                var y = db.职员.Where(a => a.姓名 == model.UserName && a.PW == model.Password).SingleOrDefault();
                if (y != null)
                {
                    DateTime d1 = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1);
                    Session["yXm"] = y.姓名;
                    Session["yId"] = y.ID;
                    Session["d1"] = d1;
                    // Adding a month to day 1 and stepping back a day gives the month's last day,
                    // so a day in a leap-year February yields day 29.
                    Session["d2"] = d1.AddMonths(1).AddDays(-1);
                    return RedirectToAction("Index", "Home");
                }
                ModelState.AddModelError("", "用户名或密码错误");
            }
            return View(model);
        }
    }
}
