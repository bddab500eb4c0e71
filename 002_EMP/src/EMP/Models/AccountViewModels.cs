/*
 * Defines the input models for the local login form and the external-login confirmation step,
 * validated through data annotations, plus an ASP.NET Identity user type and its Entity Framework
 * context, which reads the DefaultConnection connection string.
 */
using System.ComponentModel.DataAnnotations;
using System.Security.Claims;
using Microsoft.AspNet.Identity.EntityFramework;

namespace Emp.Models
{
    public class ExternalLoginConfirmationViewModel
    {
        [Required]
        [Display(Name = "用户名")]
        public string UserName { get; set; }
    }

    public class LoginViewModel
    {
        [Required]
        [Display(Name = "用户名")]
        public string UserName { get; set; }

        [Required]
        [DataType(DataType.Password)]
        [Display(Name = "密码")]
        public string Password { get; set; }

        /// <summary>
        /// Not marked Required, so an unchecked or absent box binds to false.
        /// </summary>
        [Display(Name = "记住我?")]
        public bool RememberMe { get; set; }
    }
    // 通过将更多属性添加到 ApplicationUser 类，可以为用户添加配置文件数据，若要了解详细信息，请访问 http://go.microsoft.com/fwlink/?LinkID=317594。
    public class ApplicationUser : IdentityUser
    {
    }

    public class ApplicationDbContext : IdentityDbContext<ApplicationUser>
    {
        public ApplicationDbContext()
            : base("DefaultConnection")
        {
        }
    }
}
