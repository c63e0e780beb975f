/*
 * Calls each listed stored-procedure method on a SecurityManagerEntities object that was never
 * constructed. Each method is called once with "x" and once with null in every string argument.
 * Both calls must fail with the same exception type and message.
 */
using System;
using System.Runtime.Serialization;
using Melsabex.SecurityManager.EntityDataModel;
using Xunit;

namespace Backend.Tests
{
    public class P031_SecurityManagerTests
    {
        // No model metadata loads here, so the context is left unbuilt: a call then fails inside
        // ExecuteFunction. A null string must get just as far as a given one.
        [Fact]
        public void NullStringsReachExecuteFunctionLikeValues()
        {
            var ctx = (SecurityManagerEntities)FormatterServices.GetUninitializedObject(typeof(SecurityManagerEntities));
            // Each lambda passes its single string to every string parameter, while the non-string
            // arguments stay fixed.
            Action<string>[] calls =
            {
                s => ctx.spImportGroupUsersFromOldSecurity(1, s),
                s => ctx.spLocationGetByLoginRightCodeTemp(s, s, 1, true, false),
                s => ctx.spPageIDSelectByPageCodeAndApplicationCode(s, s),
                s => ctx.spSiteGetByLoginRightCodeCompanyID(s, s, 1),
                s => ctx.spSynchUserPasswordWithOldSecurity(s),
                s => ctx.spSysRightGetByLoginRightCode(s, s),
                s => ctx.spUpdateEmailByLoginName(s, s),
                s => ctx.spUserChangePassword(s, s, s),
                s => ctx.spUserCheckAdmin(s),
                s => ctx.spUserCheckPasswordExpire(s),
                s => ctx.spUserCompanyIDByLoginName(s, 1),
            };
            foreach (var call in calls)
            {
                var withValue = Record.Exception(() => call("x"));
                var withNull = Record.Exception(() => call(null));
                Assert.NotNull(withValue);
                // Matching type and message show that the null call failed at the same point as
                // the call with a value.
                Assert.Equal(withValue.GetType(), withNull.GetType());
                Assert.Equal(withValue.Message, withNull.Message);
            }
        }
    }
}
