/*
 * Action filter that runs before an action and redirects to /Account/Login whenever the session
 * has no "yXm" value; setting Result stops the action from executing.
 */
using System;
using System.Web;
using System.Web.Mvc;

namespace Emp.Controllers.Filters
{
    public class CheckLoginFilter : FilterAttribute, IActionFilter
    {
        public void OnActionExecuting(ActionExecutingContext filterContext)
        {
            if (HttpContext.Current.Session["yXm"] == null)
            {
                try
                {
                    filterContext.Result = new RedirectResult("/Account/Login");
                }
                catch (Exception e)
                {
                    filterContext.Result = new RedirectResult("/Common/Error");
                }
            }
        }
        /// <summary>
        /// IActionFilter requires this method; nothing is done after the action runs.
        /// </summary>
        public void OnActionExecuted(ActionExecutedContext filterContext)
        {

        }
    }
}
