/*
 * Computer-controlled bat that moves itself toward the ball's height and draws with its own
 * texture. UpdatePosition moves the bat first and then calls the base update, which refreshes the
 * draw rectangle and the frame time.
 */
using System;
using Microsoft.Xna.Framework;
using Microsoft.Xna.Framework.Graphics;
using Microsoft.Xna.Framework.Content;
using Microsoft.Xna.Framework.Input;
namespace Pong
{
    public class AIBat : Bat
    {
        public Rectangle RightBatRect;
        public Texture2D RightBatTex;
        

        public AIBat(ContentManager contentManager, Vector2 screenSize, bool side)
            : base(contentManager, screenSize, side)
        {
            RightBatTex = contentManager.Load<Texture2D>("gfx/bats/batBlack");
            MoveSpeed = 9f;
            RightBatRect = new Rectangle(0, 0, RightBatTex.Width * scale, RightBatTex.Height * scale);
           
        }

        /// <summary>
        /// The bat steers only while the ball's direction is below π/2 or above 3π/2. It compares
        /// the ball's Y with the bat's vertical centre and ignores a 5-pixel dead zone: with bat Y
        /// 100 and height 120 the centre is 160, so ball Y 170 moves down and 163 stays put.
        /// Movement uses the ElapsedTime set by the previous base update, because the base call
        /// runs afterwards.
        /// </summary>
        public override void UpdatePosition(Ball ball, GameTime gameTime)
        {
      
            
                Console.WriteLine(ball.GetPosition().Y);
                if ((ball.GetDirection() > Math.PI * 3 / 2) || (ball.GetDirection() < Math.PI / 2))
                {
                    if (ball.GetPosition().Y - 5 > (GetPosition().Y + GetSize().Height / 2))
                    {
                        MoveDown();
                    }
                    else if (ball.GetPosition().Y + 5 < (GetPosition().Y + GetSize().Height / 2))
                    {
                        MoveUp();
                    }
                }
            
            base.UpdatePosition(ball, gameTime);
        }

        public void DifficultSize()
        {
            // Integer division gives two thirds rounded down: a 31-wide texture gives 10*2 = 20.
            batRect = new Rectangle(0, 0, RightBatTex.Width / 3 * 2, RightBatTex.Height / 3 * 2);
        }


        public void EasySize()
        {
            // Dividing then multiplying by 2 rounds down to an even size, so a width of 31 becomes
            // 30.
            batRect = new Rectangle(0, 0, (RightBatTex.Width / 2 * 2), (RightBatTex.Height / 2 * 2));
        }

            

        public override void Draw(SpriteBatch batch)
        {
            batch.Draw(RightBatTex, batRect, Color.White);
        }

        
    }
}
