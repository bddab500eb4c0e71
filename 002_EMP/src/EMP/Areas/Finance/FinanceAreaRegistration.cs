/*
 * Registers the "Finance" MVC area with one route, Finance/{controller}/{action}/{id}, where
 * action defaults to Index, id is optional and the controller segment is required.
 */
using System.Web.Mvc;

namespace Emp.Areas.Finance
{
    public class FinanceAreaRegistration : AreaRegistration 
    {
        public override string AreaName 
        {
            get 
            {
                return "Finance";
            }
        }

        public override void RegisterArea(AreaRegistrationContext context) 
        {
            context.MapRoute(
                "Finance_default",
                "Finance/{controller}/{action}/{id}",
                new { action = "Index", id = UrlParameter.Optional }
            );
        }
    }
}
