/*
 * At startup, registers areas, the Web API route, a global error filter and the MVC default route.
 */
using System.Web.Http;
using System.Web.Mvc;
using System.Web.Routing;

namespace Emp
{
    public class MvcApplication : System.Web.HttpApplication
    {
        protected void Application_Start()
        {
            AreaRegistration.RegisterAllAreas();
            // Web API routes are added before the MVC routes, so api/... URLs match this template
            // first.
            GlobalConfiguration.Configure(config =>
            {
                config.Routes.MapHttpRoute(
                    name: "DefaultApi",
                    routeTemplate: "api/{controller}/{id}",
                    defaults: new { id = RouteParameter.Optional }
                );
            });
            GlobalFilters.Filters.Add(new HandleErrorAttribute());
            // Added before Default, so .axd handler requests never reach a controller.
            RouteTable.Routes.IgnoreRoute("{resource}.axd/{*pathInfo}");
            RouteTable.Routes.MapRoute(
                name: "Default",
                url: "{controller}/{action}/{id}",
                defaults: new { controller = "Home", action = "Index", id = UrlParameter.Optional },
                namespaces: new[] { "Emp.Controllers" }
            );
        }
    }
}
