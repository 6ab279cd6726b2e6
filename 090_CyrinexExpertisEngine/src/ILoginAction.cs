/*
 * Contract that receives a session's TokenInfo and answers with a bool.
 */
namespace Cyrinex.Expertis.Engine
{
    public interface ILoginAction
    {
        bool Logged(TokenInfo session);
    }
}
